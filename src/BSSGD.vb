' Converts one sales-return e-invoice XML element into a sales INVOICE with a single MALHIZMET
' transaction, whose code and description come from the "[VIN No]" header note. Invoice totals
' come from the tax total, the allowance-charge base amount and the reference block. The line's
' quantity, price, rate and VAT come from the first tax subtotal. No lookup is guarded, so a
' missing element or note raises an exception.
Imports System.Xml.Linq
Imports SOLRETOR.Transfer

Public Class BSSGD
    Public Shared Function Convert(element As XElement) As INVOICE
        Dim logoinvoice As New INVOICE()
        Dim datestr As String = element.Element("_-FO_-EF_HEADER").Element("ISSUEDATE").Value
        Dim hourstr As String = element.Element("_-FO_-EF_HEADER").Element("ISSUETIME").Value
        Dim sasi As String = element.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Elements()(0).Value.Contains("[VIN No]")).First().Elements()(0).Value
        If sasi(0) = "#" Then
            sasi = sasi.Substring(10)
        Else
            sasi = sasi.Substring(9)
        End If

        logoinvoice.Columns("Modul") = "Satış Geri Dönüş Faturası"
        logoinvoice.TYPE = InvoiceType.SATIS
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
        ' The invoice net is the allowance-charge base amount, unlike the line net below, which
        ' uses the payable amount.
        logoinvoice.TOTAL_NET = CDbl(element.Element("_-FO_-EF_ALLOWANCECHARGE").Element("BASEAMOUNT").Value.Replace(".", ","))
        logoinvoice.NOTES1 = "Sistem Fatura No: " + element.Element("_-FO_-EF_REFERENCE").Elements()(1).Value
        ' Passes the header notes containing "[Fatura Tipi]" to SOLRETORHelper.Substring and
        ' appends the result to a fixed prefix.
        logoinvoice.NOTES2 = "Fatura Tipi: " + SOLRETORHelper.Substring(element.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Value.Contains("[Fatura Tipi]")).Value)

        Dim transaction As New TRANSACTION()
        ' Finds the first header note whose first child mentions "[VIN No]". First throws if the
        ' document has none.
        Dim sasix As XElement = element.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Elements()(0).Value.Contains("[VIN No]")).First().Elements()(0)
        Dim arac As XElement = element.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Elements()(0).Value.Contains("[Araç Bilgileri]")).First().Elements()(0)

        transaction.TYPE = TransactionType.MALHIZMET
        Dim tempsasi As String = SOLRETORHelper.Substring(sasix.Value)
        ' Keeps the last seven characters as the master code, so a 17-character value yields
        ' characters 11 to 17. A value shorter than seven characters throws
        ' ArgumentOutOfRangeException.
        transaction.MASTER_CODE = tempsasi.Substring(tempsasi.Length - 7)
        transaction.MASTER_DEF = tempsasi
        ' Element returns the first matching subtotal, so when there are several subtotals only
        ' the first one feeds quantity, price, rate and VAT.
        transaction.QUANTITY = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("CALCULATIONSEQUENCENUMERIC").Value.Replace(".", ","))
        transaction.UNIT_CODE = StokAyarlar.GetBSSGD()
        transaction.PRICE = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("TAXABLEAMOUNT").Value.Replace(".", ","))
        transaction.VAT_RATE = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("PERCENT").Value.Replace(".", ","))
        ' The line total is read from the allowance total rather than computed from quantity and
        ' price.
        transaction.TOTAL = CDbl(element.Element("_-FO_-EF_LEGALMONETARYTOT").Element("ALLOWANCETOTALAMOUNT").Value.Replace(".", ","))
        transaction.TOTAL_NET = CDbl(element.Element("_-FO_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ","))
        transaction.VAT_AMOUNT = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("TAXAMOUNT").Value.Replace(".", ","))
        logoinvoice.TRANSACTIONS.Add(transaction)

        Return logoinvoice
    End Function
End Class
