Imports SOLRETOR.Core

Namespace Global.SOLRETOR.Transfer

    ''' <summary>
    ''' Logo invoice type (TYPE/TRCODE). Service invoices carry parts as material lines, which
    ''' Logo's service invoice (9) does not take, so both are wholesale sales invoices.
    ''' </summary>
    Public Enum InvoiceType
        SATIS = 8
        ''' <summary>
        ''' SERVIS equals SATIS (both 8). TurAdi names both "Toptan Satış Faturası", and
        ''' FaturaKoku(8) puts both under SALES_INVOICES.
        ''' </summary>
        SERVIS = 8
    End Enum

    ''' <summary>
    ''' Logo line type: 0 material, 2 discount, 4 service.
    ''' </summary>
    Public Enum TransactionType
        MALHIZMET = 0
        INDIRIM = 2
        MALZEMESIZ = 4
        ''' <summary>
        ''' HIZMET and MALZEMESIZ are both 4. SatirAdi shows "Hizmet" for either, and both are
        ''' written as a non-discount line.
        ''' </summary>
        HIZMET = 4
    End Enum

    ''' <summary>
    ''' Extra grid values by name, e.g. Columns("CariEslesme"); Modul also as a member.
    ''' </summary>
    Public Class ExtraColumns
        Inherits Dictionary(Of String, Object)

        ''' <summary>
        ''' Kept as an ordinary key of the dictionary, so Satir turns it into a "Modul" grid column
        ''' like any other extra.
        ''' </summary>
        Public Property Modul As String
            Get
                ' Returns Nothing when the key has never been set, instead of throwing as the
                ' indexer would.
                Return If(ContainsKey("Modul"), CStr(Me("Modul")), Nothing)
            End Get
            Set(value As String)
                Me("Modul") = value
            End Set
        End Property
    End Class

    Public Class INVOICE
        ''' <summary>
        ''' Satir copies these keys into the row after the standard fields, so a key named like a
        ''' standard field, e.g. "NUMBER", replaces that field's value in the grid.
        ''' </summary>
        Public Property Columns As New ExtraColumns
        Public Property TYPE As InvoiceType
        Public Property NUMBER As String
        ''' <summary>
        ''' Only the day part reaches the XML, as dd.MM.yyyy; the time of day comes from TIME.
        ''' </summary>
        Public Property [DATE] As Date
        ''' <summary>
        ''' Only TimeOfDay is used, packed by TimeSpan2LOGOTime; the date part is ignored.
        ''' </summary>
        Public Property TIME As Date
        Public Property DOC_NUMBER As String
        Public Property AUXIL_CODE As String
        Public Property ARP_CODE As String
        Public Property ARP_NAME As String
        ''' <summary>
        ''' AddDiscount adds to it, so it ends as the sum of all discount amounts added.
        ''' </summary>
        Public Property TOTAL_DISCOUNTS As Double
        Public Property TOTAL_VAT As Double
        Public Property TOTAL_NET As Double
        Public Property NOTES1 As String
        Public Property NOTES2 As String
        Public Property NOTES3 As String
        Public Property NOTES4 As String
        Public Property EINVOICE As Short
        Public Property TRANSACTIONS As New List(Of TRANSACTION)
    End Class

    Public Class TRANSACTION
        Public Property Columns As New ExtraColumns
        Public Property TYPE As TransactionType
        Public Property MASTER_CODE As String
        Public Property MASTER_DEF As String
        ''' <summary>
        ''' True writes DETAIL_LEVEL 1, binding a discount to the line before it.
        ''' </summary>
        Public Property DETAIL_LEVEL As Boolean
        Public Property QUANTITY As Double
        Public Property UNIT_CODE As String
        Public Property PRICE As Double
        Public Property DISCOUNT_RATE As Double
        Public Property TOTAL As Double
        Public Property VAT_RATE As Double
        Public Property VAT_AMOUNT As Double
        Public Property TOTAL_NET As Double
        Public Property ADD_TAX_RATE As Double
        Public Property ADD_TAX_AMOUNT As Double
        Public Property ADD_TAX_AMNT_IS_UPD As Boolean
        ''' <summary>
        ''' Written as 1 or 0, and only when ADD_TAX_RATE or ADD_TAX_AMOUNT is non-zero.
        ''' </summary>
        Public Property ADD_TAX_EFFECT_KDV As Boolean
        Public Property DEDUCTION_PART1 As Integer
        ''' <summary>
        ''' Written only when both parts are above 0; setting just one writes neither.
        ''' </summary>
        Public Property DEDUCTION_PART2 As Integer
    End Class

    Public NotInheritable Class TransactionCreator

        ''' <summary>
        ''' Appends a discount line and adds its amount to TOTAL_DISCOUNTS. A general discount
        ''' applies to the invoice total left by the ones before it; otherwise it applies to the
        ''' line just before it (Logo's DETAIL_LEVEL).
        ''' </summary>
        Public Shared Sub AddDiscount(invoice As INVOICE, code As String, description As String, rate As Double, amount As Double, genel As Boolean)
            ' genel True gives DETAIL_LEVEL False. Rate and amount are stored as given; nothing is
            ' derived from the rate. For example, a 10 % line discount of 10 on a line of 100 is
            ' passed as rate 10, amount 10, genel False.
            invoice.TRANSACTIONS.Add(New TRANSACTION With {.TYPE = TransactionType.INDIRIM, .MASTER_CODE = code, .MASTER_DEF = description,
                                                           .DISCOUNT_RATE = rate, .TOTAL = amount, .DETAIL_LEVEL = Not genel})
            ' Only TOTAL_DISCOUNTS changes. TOTAL_NET and TOTAL_VAT stay as the caller set them.
            invoice.TOTAL_DISCOUNTS += amount
        End Sub

    End Class

    ''' <summary>
    ''' The invoices read from a file, as grid tables and as a Logo invoice import file.
    ''' </summary>
    Public Class XMLTransferManager
        ''' <summary>
        ''' Indexes into this list are the grid's ID values, so entries must not be removed or
        ''' reordered between ConvertToDataTable and SaveAsXML.
        ''' </summary>
        Public ReadOnly Property List As New Generic.List(Of INVOICE)

        Public Sub AddInvoice(invoice As INVOICE)
            List.Add(invoice)
        End Sub

        ''' <summary>
        ''' One row per invoice; ID is its index in List and SELECTED starts False. Each key of an
        ''' invoice's Columns becomes a column too.
        ''' </summary>
        Public Function ConvertToDataTable() As DataTable
            Dim t As New DataTable("INVOICE")
            For i = 0 To List.Count - 1
                Dim inv = List(i)
                ' Extras from inv.Columns are merged in last and can replace any of these values,
                ' including SELECTED or ID.
                Satir(t, New Dictionary(Of String, Object) From {
                    {"SELECTED", False}, {"ID", i}, {"TYPE_NAME", TurAdi(inv.TYPE)}, {"NUMBER", inv.NUMBER},
                    {"DOC_NUMBER", inv.DOC_NUMBER}, {"DATE", inv.DATE}, {"TIME", inv.TIME}, {"ARP_CODE", inv.ARP_CODE},
                    {"ARP_NAME", inv.ARP_NAME}, {"AUXIL_CODE", inv.AUXIL_CODE}, {"EINVOICE", inv.EINVOICE},
                    {"TOTAL_DISCOUNTS", inv.TOTAL_DISCOUNTS}, {"TOTAL_VAT", inv.TOTAL_VAT}, {"TOTAL_NET", inv.TOTAL_NET}}, inv.Columns)
            Next
            Return t
        End Function

        ''' <summary>
        ''' The lines of invoice id, numbered from 1 in INDEX, with a writable EXIST_IN_LOGO (True).
        ''' </summary>
        Public Function GetLines(id As Integer) As DataTable
            Dim t As New DataTable("TRANSACTION")
            Dim n = 0
            ' An id outside 0 to List.Count - 1 throws here.
            For Each tr In List(id).TRANSACTIONS
                n += 1
                ' EXIST_IN_LOGO is set True on every line here. Like INDEX and TYPE_NAME, it is
                ' display-only and not read back.
                Satir(t, New Dictionary(Of String, Object) From {
                    {"INDEX", n}, {"TYPE_NAME", SatirAdi(tr.TYPE)}, {"MASTER_CODE", tr.MASTER_CODE}, {"MASTER_DEF", tr.MASTER_DEF},
                    {"QUANTITY", tr.QUANTITY}, {"UNIT_CODE", tr.UNIT_CODE}, {"PRICE", tr.PRICE}, {"DISCOUNT_RATE", tr.DISCOUNT_RATE},
                    {"TOTAL", tr.TOTAL}, {"VAT_RATE", tr.VAT_RATE}, {"VAT_AMOUNT", tr.VAT_AMOUNT}, {"ADD_TAX_RATE", tr.ADD_TAX_RATE},
                    {"ADD_TAX_AMOUNT", tr.ADD_TAX_AMOUNT}, {"TOTAL_NET", tr.TOTAL_NET}, {"EXIST_IN_LOGO", True}}, tr.Columns)
            Next
            Return t
        End Function

        ''' <summary>
        ''' Writes the invoices whose row in table (from ConvertToDataTable) has SELECTED set, taking
        ''' NUMBER, DOC_NUMBER and DATE as edited in the grid.
        ''' </summary>
        Public Sub SaveAsXML(fileName As String, table As DataTable)
            Dim secili As New Generic.List(Of INVOICE)
            For Each r As DataRow In table.Rows
                ' SELECTED comes from ConvertToDataTable as False, so only rows ticked in the grid
                ' pass.
                If Not CBool(r("SELECTED")) Then Continue For
                ' ID is the List index put in by ConvertToDataTable; it links the grid row back to
                ' its invoice.
                Dim inv = List(CInt(r("ID")))
                ' The grid values are written into the invoice objects themselves, so the edits
                ' stay in List after saving. DBNull.ToString is "", so a cleared NUMBER is written
                ' empty.
                inv.NUMBER = r("NUMBER").ToString()
                ' A cleared DOC_NUMBER becomes "", and Eleman then leaves the element out.
                inv.DOC_NUMBER = r("DOC_NUMBER").ToString()
                ' A cleared DATE keeps the invoice's previous date instead of failing.
                If Not IsDBNull(r("DATE")) Then inv.DATE = CDate(r("DATE"))
                secili.Add(inv)
            Next
            ' The first selected invoice picks the root. With nothing selected, SATIS (8) gives an
            ' empty SALES_INVOICES root.
            LogoXml.Kaydet(New XElement(LogoXml.FaturaKoku(If(secili.Count = 0, InvoiceType.SATIS, secili(0).TYPE)),
                                        secili.Select(AddressOf Fatura)), fileName)
        End Sub

        Private Shared Function Fatura(inv As INVOICE) As XElement
            Return New XElement("INVOICE", New XAttribute("DBOP", "INS"),
                                New XElement("TYPE", CInt(inv.TYPE)),
                                New XElement("NUMBER", inv.NUMBER),
                                LogoXml.Eleman("DOC_NUMBER", inv.DOC_NUMBER),
                                New XElement("DATE", LogoXml.Tarih(inv.DATE)),
                                New XElement("TIME", Converter.TimeSpan2LOGOTime(inv.TIME.TimeOfDay)),
                                LogoXml.Eleman("AUXIL_CODE", inv.AUXIL_CODE),
                                New XElement("ARP_CODE", inv.ARP_CODE),
                                LogoXml.Eleman("NOTES1", inv.NOTES1),
                                LogoXml.Eleman("NOTES2", inv.NOTES2),
                                LogoXml.Eleman("NOTES3", inv.NOTES3),
                                LogoXml.Eleman("NOTES4", inv.NOTES4),
                                New XElement("TOTAL_DISCOUNTS", inv.TOTAL_DISCOUNTS),
                                New XElement("TOTAL_VAT", inv.TOTAL_VAT),
                                New XElement("TOTAL_NET", inv.TOTAL_NET),
                                If(inv.EINVOICE = 1, New XElement("EINVOICE", 1), Nothing),
                                New XElement("TRANSACTIONS", inv.TRANSACTIONS.Select(AddressOf Hareket)))
        End Function

        Private Shared Function Hareket(tr As TRANSACTION) As XElement
            ' Every line starts with TYPE. MASTER_CODE is omitted when empty, and DETAIL_LEVEL
            ' appears only for line-bound discounts.
            Dim x As New XElement("TRANSACTION", New XElement("TYPE", CInt(tr.TYPE)),
                                  LogoXml.Eleman("MASTER_CODE", tr.MASTER_CODE),
                                  If(tr.DETAIL_LEVEL, New XElement("DETAIL_LEVEL", 1), Nothing))
            ' Discount lines get only rate and total; quantity, price, VAT and tax fields are
            ' skipped for them.
            If tr.TYPE = TransactionType.INDIRIM Then
                x.Add(New XElement("DISCOUNT_RATE", tr.DISCOUNT_RATE), New XElement("TOTAL", tr.TOTAL))
            Else
                ' A zero DISCOUNT_RATE is left out of non-discount lines.
                x.Add(New XElement("QUANTITY", tr.QUANTITY), New XElement("PRICE", tr.PRICE), New XElement("TOTAL", tr.TOTAL),
                      If(tr.DISCOUNT_RATE = 0, Nothing, New XElement("DISCOUNT_RATE", tr.DISCOUNT_RATE)),
                      LogoXml.Eleman("UNIT_CODE", tr.UNIT_CODE), New XElement("VAT_RATE", tr.VAT_RATE),
                      New XElement("VAT_AMOUNT", tr.VAT_AMOUNT), New XElement("TOTAL_NET", tr.TOTAL_NET))
                ' The four additional-tax elements come together, or not at all when both rate and
                ' amount are zero.
                If tr.ADD_TAX_RATE <> 0 OrElse tr.ADD_TAX_AMOUNT <> 0 Then
                    x.Add(New XElement("ADD_TAX_RATE", tr.ADD_TAX_RATE), New XElement("ADD_TAX_AMOUNT", tr.ADD_TAX_AMOUNT),
                          New XElement("ADD_TAX_AMNT_IS_UPD", If(tr.ADD_TAX_AMNT_IS_UPD, 1, 0)),
                          New XElement("ADD_TAX_EFFECT_KDV", If(tr.ADD_TAX_EFFECT_KDV, 1, 0)))
                End If
                If tr.DEDUCTION_PART1 > 0 AndAlso tr.DEDUCTION_PART2 > 0 Then
                    x.Add(New XElement("DEDUCTION_PART1", tr.DEDUCTION_PART1), New XElement("DEDUCTION_PART2", tr.DEDUCTION_PART2))
                End If
            End If
            ' DESCRIPTION is added last for every line type, after the type-specific elements.
            x.Add(LogoXml.Eleman("DESCRIPTION", tr.MASTER_DEF))
            Return x
        End Function

        Private Shared Function TurAdi(tur As InvoiceType) As String
            ' Every InvoiceType member is 8, so declared values always get the Turkish name. Any
            ' other number cast in is shown as its digits.
            Return If(tur = InvoiceType.SATIS, "Toptan Satış Faturası", CInt(tur).ToString())
        End Function

        Private Shared Function SatirAdi(tur As TransactionType) As String
            ' Matching is by value, so the HIZMET case also catches MALZEMESIZ.
            Select Case tur
                Case TransactionType.MALHIZMET : Return "Malzeme"
                Case TransactionType.INDIRIM : Return "İndirim"
                Case TransactionType.HIZMET : Return "Hizmet"
            End Select
            ' A value none of the cases match, e.g. 1, is shown as "1".
            Return CInt(tur).ToString()
        End Function

        ''' <summary>
        ''' Adds a row of name/value pairs plus the extra columns, making each column on first
        ''' sight with its value's type (text when the value is Nothing).
        ''' </summary>
        Private Shared Sub Satir(t As DataTable, alanlar As Dictionary(Of String, Object), ekler As ExtraColumns)
            ' Extras overwrite same-named standard fields before columns are made.
            For Each e In ekler
                alanlar(e.Key) = e.Value
            Next
            For Each a In alanlar
                ' The first row that has a key decides its column type. A key first seen with
                ' Nothing becomes a String column.
                If Not t.Columns.Contains(a.Key) Then t.Columns.Add(a.Key, If(a.Value Is Nothing, GetType(String), a.Value.GetType()))
            Next
            Dim r = t.NewRow()
            For Each a In alanlar
                ' Nothing is stored as DBNull, which SaveAsXML checks for DATE.
                r(a.Key) = If(a.Value, DBNull.Value)
            Next
            t.Rows.Add(r)
        End Sub

    End Class

End Namespace
