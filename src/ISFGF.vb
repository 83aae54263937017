''' <summary>
''' Turns one XML invoice element into a transfer INVOICE of type 8 labelled "FG Faturası", taking
''' the header dates, the second party and the tax and payable totals from fixed child paths. All
''' amounts go into a single transaction whose master code is read from the ISFGF setting. The
''' private Split cuts the first invoice line's seller item identification into four 50-character
''' pieces for the notes. NOTES1 and NOTES2 are then overwritten with plate/km and work-order text,
''' so only NOTES3 and NOTES4 keep their pieces.
''' </summary>
Public Class ISFGF
    Public Shared Function Convert(element As XElement) As SOLRETOR.Transfer.INVOICE
        Dim inv As New SOLRETOR.Transfer.INVOICE
        inv.Columns("Modul") = "FG Faturası"
        Dim issueDate = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUEDATE").Value
        Dim issueTime = element.Element("_-ISISTR_-EF_HEADER").Element("ISSUETIME").Value
        inv.TYPE = 8

        Try
            ' Takes the first child whose first sub-element text contains "[Sipariş No]" and keeps
            ' the third space-separated token. For "[Sipariş No] 12345" the split gives
            ' "[Sipariş", "No]", "12345", so NUMBER is "12345".
            inv.NUMBER = element.Elements.Where(Function(x) x.Elements()(0).Value.Contains("[Sipariş No]")).First().Elements()(0).Value.Split(" ")(2)
        Catch
            inv.NUMBER = element.Element("_-ISISTR_-EF_REFERENCE").Element("DOCUMENT_UNIQUE_KEY").Value
        End Try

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
        trans.MASTER_CODE = DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.ISFGF)
        trans.MASTER_DEF = ""
        trans.QUANTITY = 1
        trans.UNIT_CODE = "ADET"
        trans.PRICE = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("_-ISISTR_-EF_TAXSUBTOTAL").Element("TAXABLEAMOUNT").Value.Replace(".", ",")
        trans.TOTAL = trans.PRICE
        trans.VAT_RATE = element.Element("_-ISISTR_-EF_TAXTOTAL").Element("_-ISISTR_-EF_TAXSUBTOTAL").Element("PERCENT").Value.Replace(".", ",")
        trans.VAT_AMOUNT = inv.TOTAL_VAT
        trans.TOTAL_NET = inv.TOTAL_NET
        ' Only the first invoice line is read. Split always returns four entries, so indexes 0 to
        ' 3 below stay in range.
        Dim aciklamalar = Split(element.Element("_-ISISTR_-EF_INVOICELINE").Element("SELLERSITEMIDENTIFICATION").Value)
        inv.NOTES1 = aciklamalar(0)
        inv.NOTES2 = aciklamalar(1)
        inv.NOTES3 = aciklamalar(2)
        inv.NOTES4 = aciklamalar(3)
        inv.TRANSACTIONS.Add(trans)

        Dim notes1a As String = "Plaka: " & SOLRETORHelper.ClearBrackets(element, "Plaka")
        Dim notes1b As String = "Km: " & SOLRETORHelper.ClearBrackets(element, "Km")
        Dim notes1 As String = notes1a & " - " & notes1b
        Dim notes2 As String = "İş Emri: " & SOLRETORHelper.ClearBrackets(element, "Sipariş No")
        inv.NOTES1 = notes1
        inv.NOTES2 = notes2
        Return inv
    End Function
    Private Shared Function [Split](ByVal value As String) As List(Of String)
        Dim notes As New List(Of String)
        For i As Integer = 0 To 3
            Dim min = i * 50
            Dim max = min + 50

            ' For a 120-character value, pieces 0 and 1 are full 50-character slices. Piece 2 has
            ' min 100 < 120 and max 150 > 120, so Substring(100) gives 20 characters. Piece 3 has
            ' min 150 > 120, so it is empty. Text beyond 200 characters is dropped.
            If min > value.Length Then
                notes.Add("")
            ElseIf max > value.Length Then
                notes.Add(value.Substring(min))
            Else
                Dim sub_str = value.Substring(min, 50)
                notes.Add(sub_str)
            End If
        Next

        Return notes
    End Function
End Class
