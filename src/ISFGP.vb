''' <summary>
''' Converts one XML invoice element into a type-8 transfer INVOICE labelled "FG Prim Faturası",
''' reading the header date and time, the second party as the account, and the tax and payable
''' totals. The whole invoice is booked as one transaction whose master code comes from the ISFGP
''' setting. NOTES1 and NOTES2 carry plate/km and work-order text.
''' </summary>
Public Class ISFGP
    Public Shared Function Convert(element As XElement) As SOLRETOR.Transfer.INVOICE
        Dim inv As New SOLRETOR.Transfer.INVOICE
        inv.Columns("Modul") = "FG Prim Faturası"
        Dim issueDate = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUEDATE").Value
        Dim issueTime = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUETIME").Value
        inv.TYPE = 8
        ' There is no fallback here. If no child's first sub-element contains "[Sipariş No]",
        ' First throws and the conversion fails. Otherwise the third space-separated token becomes
        ' NUMBER.
        inv.NUMBER = element.Elements.Where(Function(x) x.Elements()(0).Value.Contains("[Sipariş No]")).First().Elements()(0).Value.Split(" ")(2)
        inv.DATE = Date.ParseExact(issueDate, "yyyy-MM-dd", Nothing)
        inv.TIME = Date.ParseExact(issueTime, "HHmmss", Nothing)
        If element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID") IsNot Nothing Then
            inv.DOC_NUMBER = element.Element("_-ISISTR_-EF_HEADER").Element("INVOICEID").Value
        End If
        inv.ARP_CODE = element.Elements("_-ISISTR_-EF_PARTY")(1).Elements("_-ISISTR_-EF_PARTYID")(0).Element("VALUE").Value
        inv.ARP_NAME = element.Elements("_-ISISTR_-EF_PARTY")(1).Element("PARTYNAME").Value
        inv.TOTAL_DISCOUNTS = 0
        inv.TOTAL_VAT = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("TAXAMOUNT").Value.Replace(".", ",")
        inv.TOTAL_NET = element.Element("_-ISISTR_-EF_LEGALMONETARYTOT").Element("PAYABLEAMOUNT").Value.Replace(".", ",")

        Dim trans = New SOLRETOR.Transfer.TRANSACTION
        trans.TYPE = 4
        trans.MASTER_CODE = DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.ISFGP)
        trans.MASTER_DEF = ""
        trans.QUANTITY = 1
        trans.UNIT_CODE = "ADET"
        ' Element returns the first match, so only the first tax subtotal supplies the price and
        ' rate. Replacing "." with "," turns "250.00" into "250,00".
        trans.PRICE = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("_-ISISTR_-EF_TAXSUBTOTAL").Element("TAXABLEAMOUNT").Value.Replace(".", ",")
        trans.TOTAL = trans.PRICE
        trans.VAT_RATE = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("_-ISISTR_-EF_TAXSUBTOTAL").Element("PERCENT").Value.Replace(".", ",")
        trans.VAT_AMOUNT = inv.TOTAL_VAT
        trans.TOTAL_NET = inv.TOTAL_NET
        inv.TRANSACTIONS.Add(trans)

        Dim notes1a As String = "Plaka: " & SOLRETORHelper.ClearBrackets(element, "Plaka")
        Dim notes1b As String = "Km: " & SOLRETORHelper.ClearBrackets(element, "Km")
        Dim notes1 As String = notes1a & " - " & notes1b
        Dim notes2 As String = "İş Emri: " & SOLRETORHelper.ClearBrackets(element, "Sipariş No")
        inv.NOTES1 = notes1
        inv.NOTES2 = notes2
        Return inv
    End Function
End Class
