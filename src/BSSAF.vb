' Maps one e-invoice XML element into a sales INVOICE with a single HIZMET transaction. Header
' fields come from the header, document-reference, party and reference children, and totals come
' from the tax-total and legal-monetary-total children. Most lookups are unguarded, so a missing
' child or a short sequence ends the conversion with an exception. Only the additional-tax block
' is caught, so when it is absent the line simply carries no additional tax.
Imports System.Xml.Linq
Imports SOLRETOR.Transfer

Public Class BSSAF
    Public Shared Function Convert(element As XElement) As INVOICE
        Dim logoinvoice As New INVOICE()
        Dim datestr As String = element.Element("_-FO_-EF_HEADER").Element("ISSUEDATE").Value
        Dim hourstr As String = element.Element("_-FO_-EF_HEADER").Element("ISSUETIME").Value
        logoinvoice.Columns("Modul") = "Araç Satış Faturası"
        logoinvoice.TYPE = InvoiceType.SATIS
        ' Indexing with (1) takes the second document reference, so a document with only one
        ' reference fails here.
        logoinvoice.NUMBER = element.Elements("_-FO_-EF_DOCUMENTREFERENC")(1).Element("DOCUMENTREFERENCEID").Value
        ' ParseExact throws FormatException unless the date is exactly eight digits in
        ' year-month-day order, and the time below must be exactly HH:mm.
        logoinvoice.DATE = DateTime.ParseExact(datestr, "yyyyMMdd", Nothing)
        logoinvoice.TIME = DateTime.ParseExact(hourstr, "HH:mm", Nothing)
        If element.Element("_-FO_-EF_HEADER").Element("INVOICEID") IsNot Nothing Then
            logoinvoice.DOC_NUMBER = element.Element("_-FO_-EF_HEADER").Element("INVOICEID").Value
        End If
        logoinvoice.ARP_CODE = element.Elements("_-FO_-EF_PARTY")(1).Element("_-FO_-EF_PARTYID").Element("VALUE").Value
        logoinvoice.ARP_NAME = element.Elements("_-FO_-EF_PARTY")(1).Element("PARTYNAME").Value
        logoinvoice.AUXIL_CODE = element.Element("_-FO_-EF_REFERENCE").Element("DOCUMENT_MODUL_CODE").Value
        logoinvoice.TOTAL_DISCOUNTS = 0
        ' The dot is swapped for a comma because CDbl parses with the current culture, so this
        ' relies on a comma-decimal culture: "1234.56" becomes "1234,56" and parses as 1234.56.
        ' VAT is read from the tax total's second child.
        logoinvoice.TOTAL_VAT = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Elements()(1).Element("TAXAMOUNT").Value.Replace(".", ","))
        logoinvoice.TOTAL_NET = CDbl(element.Element("_-FO_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ","))

        Dim kdv As Double = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Element("TAXAMOUNT").Value.Replace(".", ","))
        Try
            Dim otv As Double = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL")(0).Element("TAXAMOUNT").Value.Replace(".", ","))
            Dim otvPercent As Double = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL")(0).Element("PERCENT").Value.Replace(".", ","))
            Dim ozel As Double = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL")(1).Element("TAXAMOUNT").Value.Replace(".", ","))
            Dim ozelPercent As Double = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL")(1).Element("PERCENT").Value.Replace(".", ","))
        Catch ex As Exception
        End Try

        Dim transaction As New TRANSACTION()
        transaction.TYPE = TransactionType.HIZMET
        ' Splits the first header note on "] " and keeps the part after the bracketed label, e.g.
        ' "[Label] X100" gives "X100". A note without "] " throws IndexOutOfRangeException.
        transaction.MASTER_CODE = element.Elements("_-FO_-EF_HEADERNOTE")(0).Element("VALUE").Value.Split(New String() {"] "}, StringSplitOptions.None)(1)
        transaction.MASTER_DEF = element.Elements("_-FO_-EF_HEADERNOTE")(1).Element("VALUE").Value.Split(New String() {"] "}, StringSplitOptions.None)(1)
        transaction.QUANTITY = CDbl(element.Element("_-FO_-EF_INVOICELINE").Element("INVOICEDQUANTITY").Value.Replace(".", ","))
        transaction.UNIT_CODE = "ADET"
        ' Takes the first child whose own first child contains "Arac Tutar", strips every "#",
        ' skips the first 13 characters and parses the rest as the price. First throws when no
        ' such child exists.
        transaction.PRICE = CDbl(element.Elements().Where(Function(x) x.Elements()(0).Value.Contains("Arac Tutar")).First().Elements()(0).Value.Replace("#", "").Substring(13).Replace(".", ","))
        ' The total is computed rather than read: quantity 2 at price 150000 gives 300000.
        transaction.TOTAL = transaction.QUANTITY * transaction.PRICE
        transaction.VAT_RATE = 18
        transaction.VAT_AMOUNT = 0
        transaction.TOTAL_NET = logoinvoice.TOTAL_NET
        Try
            ' Uses the first tax subtotal whose category code contains "OTV". If there is none,
            ' First throws, the catch swallows it, and the additional-tax fields and both flags
            ' keep their defaults.
            transaction.ADD_TAX_RATE = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL").Where(Function(x) x.Element("TAXCATEGORYCODE").Value.Contains("OTV")).First().Element("PERCENT").Value.Replace(".", ","))
            transaction.ADD_TAX_AMOUNT = CDbl(element.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL").Where(Function(x) x.Element("TAXCATEGORYCODE").Value.Contains("OTV")).First().Element("TAXAMOUNT").Value.Replace(".", ","))
            transaction.ADD_TAX_AMNT_IS_UPD = True
            transaction.ADD_TAX_EFFECT_KDV = True
        Catch ex As Exception
        End Try


        logoinvoice.TRANSACTIONS.Add(transaction)

        Return logoinvoice
    End Function
End Class
