''' <summary>
''' Converts one XML invoice element into a type-8 transfer INVOICE labelled "Servis Kampanya
''' Faturası", reading the header fields, the second party and the invoice totals as the sibling
''' converters do. Unlike them, it emits one transaction per invoice line found anywhere below the
''' element. Each line is valued from its own line amount, with VAT computed from the first tax
''' subtotal's rate.
''' </summary>
Public Class ISKTF
    Public Shared Function Convert(element As XElement) As SOLRETOR.Transfer.INVOICE
        Dim inv As New SOLRETOR.Transfer.INVOICE
        Dim issueDate = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUEDATE").Value
        Dim issueTime = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUETIME").Value
        inv.Columns("Modul") = "Servis Kampanya Faturası"
        inv.TYPE = 8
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
        ' The rate is parsed once as Double after swapping "." for ",", so it depends on the
        ' current culture reading a comma as the decimal separator. Every line then shares this
        ' rate.
        Dim tax As Double = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("_-ISISTR_-EF_TAXSUBTOTAL").Element("PERCENT").Value.Replace(".", ",")
        For Each x In element.Descendants("_-ISISTR_-EF_INVOICELINE")
            Dim trans = New SOLRETOR.Transfer.TRANSACTION
            ' Only "PARÇA" gives type 0, while "İŞÇİLİK" and any other text both give type 4.
            If x.Element("BUYERSITEMIDENTIFICATION").Value = "PARÇA" Then
                trans.TYPE = 0
            ElseIf x.Element("BUYERSITEMIDENTIFICATION").Value = "İŞÇİLİK" Then
                trans.TYPE = 4
            Else
                trans.TYPE = 4
            End If

            ' x.<NAME> is the XML child axis, and .Value reads the first NAME child's text.
            trans.MASTER_CODE = x.<NAME>.Value
            trans.MASTER_DEF = x.<BUYERSITEMIDENTIFICATION>.Value
            trans.QUANTITY = 1
            trans.UNIT_CODE = "ADET"
            trans.PRICE = x.Element("LINEEXTENSIONAMOUNT").Value.Replace(".", ",")
            trans.TOTAL = trans.PRICE
            trans.VAT_RATE = tax
            ' For example, a line amount of 100 with rate 20 gives VAT 20 and TOTAL_NET 120.
            trans.VAT_AMOUNT = trans.TOTAL * trans.VAT_RATE / 100
            trans.TOTAL_NET = trans.TOTAL + trans.VAT_AMOUNT
            ''''''''''INDİRİM'''''''''''''''''''''
            trans.Columns("DEDUCTION_PART1") = ""
            trans.Columns("DEDUCTION_PART2") = ""
            inv.TRANSACTIONS.Add(trans)
        Next

        Dim notes1a As String = "Plaka: " & SOLRETORHelper.ClearBrackets(element, "Plaka")
        Dim notes1b As String = "Km: " & SOLRETORHelper.ClearBrackets(element, "Km")
        Dim notes1 As String = notes1a & " - " & notes1b
        Dim notes2 As String = "İş Emri: " & SOLRETORHelper.ClearBrackets(element, "Sipariş No")
        ' Only NOTES1 and NOTES2 are filled, and the other note fields are left as created.
        inv.NOTES1 = notes1
        inv.NOTES2 = notes2
        Return inv
    End Function
End Class
