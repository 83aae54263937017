' Reads a spreadsheet already loaded into a DataTable, turns each usable data row into a
' KooperatifBirligiRow, and builds a purchase-invoice XML document from the rows chosen for
' transfer. The constructor fills the private list once and matches each row's TCNo against
' account records through CariKod. The counts, GetDataTable and SetAktar then read or change that
' list. GetXML exports only rows whose Aktar flag is set and that have a matched account code, so
' any SetAktar calls must come before it.
Imports System.Xml.Linq
Imports SOLRETOR.LOGOEslestirme

Public Class XLSReader
    ''' <summary>
    ''' Filled only by the constructor. Each entry's Sira equals its list position plus one, so Sira
    ''' values are unique and ascending.
    ''' </summary>
    Dim _list As New List(Of KooperatifBirligiRow)

    Public ReadOnly Property AllowedRowsCount As Integer
        Get
            ' Counts rows that found an account in the constructor's lookup. Together with
            ' NotAllowedRowsCount it always adds up to the list's total count.
            Return _list.AsEnumerable.Count(Function(x) Not String.IsNullOrWhiteSpace(x.ARP_CODE))
        End Get
    End Property
    Public ReadOnly Property NotAllowedRowsCount As Integer
        Get
            Return _list.AsEnumerable.Count(Function(x) String.IsNullOrWhiteSpace(x.ARP_CODE))
        End Get
    End Property

    Private newPropertyValue As String
    Public Property NewProperty() As String
        Get
            Return newPropertyValue
        End Get
        Set(ByVal value As String)
            newPropertyValue = value
        End Set
    End Property
    Public Sub New(ByVal table As DataTable)


        ' With fewer than 8 rows the list stays empty, so both counts are 0 and GetXML emits an
        ' empty PURCHASE_INVOICES element.
        If table.Rows.Count < 8 Then Exit Sub

        ' The company number is the text before the first "-" in the firma setting. For example,
        ' "5-Main" gives 5. A value without a leading integer makes CInt throw before any row is
        ' read.
        Dim CariKodlar As New CariKod(SOLRETORXmlReader.ConnectionString, CInt(sqlservermodul.firma.Split("-"c)(0)), "")

        Dim cntr As Integer = 0
        ' Data starts at row index 6, the seventh row. The rows above it are never read.
        For i = 6 To table.Rows.Count - 1
            ' Rows with an empty column 3, or with a non-string value in column 4, are skipped and
            ' do not advance cntr. This keeps Sira gap-free across the kept rows.
            If table.Rows(i).Item(3).ToString = "" Or TryCast(table.Rows(i).Item(4), String) Is Nothing Then
                Continue For
            End If
            cntr += 1
            Dim row As New KooperatifBirligiRow
            row.Sira = cntr
            row.AdSoyad = table.Rows(i).Item(4)
            row.TCNo = table.Rows(i).Item(6)
            row.Firma = table.Rows(i).Item(7)
            row.ToplamaMerkezi = table.Rows(i).Item(9)
            row.KuruMadde = table.Rows(i).Item(12)
            ' Thousands commas are dropped and the decimal point becomes a comma. For example,
            ' "1,234.56" becomes "1234,56". The Double properties are then assigned from this
            ' string through VB's implicit conversion, which uses the current culture.
            row.Miktar = table.Rows(i).Item(14).ToString.Replace(",", "").Replace(".", ",")
            row.BirimFiyat = table.Rows(i).Item(15).ToString.Replace(",", "").Replace(".", ",")
            row.BrutTutar = table.Rows(i).Item(17).ToString.Replace(",", "").Replace(".", ",")
            Dim ys = table.Rows(i).Item(18).ToString.Replace(",", "").Replace(".", ",")
            ' A blank cell or the literal text "null" is treated as no deduction, 0.
            row.YemKesin = If(ys = "" Or ys = "null", 0, ys)
            Dim ds = table.Rows(i).Item(19).ToString.Replace(",", "").Replace(".", ",")
            row.DigerKesin = If(ds = "" Or ds = "null", 0, ds)


            ' Looks up the account by TCNo. Without a match, ARP_CODE stays "" and Aktar keeps its
            ' default False, so the row counts as not allowed and is left out of the XML.
            Dim arp = CariKodlar.Cari(row.TCNo)
            row.ARP_CODE = ""
            If arp IsNot Nothing Then
                row.ARP_CODE = arp.CODE
                row.ARP_DEF = arp.DEFINITION_
                row.Aktar = True
            End If

            _list.Add(row)
        Next
    End Sub


    Public Function GetDataTable() As DataTable
        Return SOLRETOR.Core.Converter.List2DataTable(_list)
    End Function

    ''' <summary>
    ''' index is matched against Sira, which starts at 1, not against the zero-based list position.
    ''' If no row has that Sira, First throws InvalidOperationException.
    ''' </summary>
    Public Sub SetAktar(value As Boolean, index As Integer)
        _list.Where(Function(x) x.Sira = index).First.Aktar = value
    End Sub

    Public Function GetXML(ByVal datetime As Date) As XDocument

        Dim MASTER_CODE As String = OBVAVOSettings.MASTER_CODE
        ' Settings rates have commas swapped for periods, so that the XML carries a period as the
        ' decimal separator.
        Dim STOPAJ As String = OBVAVOSettings.STOPAJ.Replace(",", ".")
        Dim SSDF As String = OBVAVOSettings.SSDF.Replace(",", ".")
        Dim BAGKUR As String = OBVAVOSettings.BAGKUR.Replace(",", ".")
        Dim BORSA As String = OBVAVOSettings.BORSA.Replace(",", ".")
        Dim KOMISYON As String = OBVAVOSettings.KOMISYON.Replace(",", ".")
        Dim KOMKDV As String = OBVAVOSettings.KOMKDV.Replace(",", ".")
        Dim EK1 As String = OBVAVOSettings.EK1.Replace(",", ".")
        Dim EK2 As String = OBVAVOSettings.EK2.Replace(",", ".")
        Dim EK3 As String = OBVAVOSettings.EK3.Replace(",", ".")
        Dim EK4 As String = OBVAVOSettings.EK4.Replace(",", ".")
        Dim EK5 As String = OBVAVOSettings.EK5.Replace(",", ".")
        Dim UNIT_CODE As String = OBVAVOSettings.UNITSET
        Dim DATE_ As String = datetime.ToString("dd.MM.yyyy")
        ' The time passed to the converter is cut to whole hours, minutes and seconds, so
        ' fractions of a second are dropped.
        Dim TIME_ As String = SOLRETOR.Core.Converter.TimeSpan2LOGOTime(New TimeSpan(datetime.Hour, datetime.Minute, datetime.Second))
        ' Declares ISO-8859-9 encoding and standalone "no" in the XML header.
        Dim declaration = New XDeclaration("1.0", "ISO-8859-9", "no")

        ' Each exported row becomes one INVOICE with TYPE 26, an empty NUMBER, the same date and
        ' time, and a single TRANSACTION line for the settings' master code. The row's Double
        ' quantity and price are written by LINQ to XML with a period decimal point. EK3_PER and
        ' EK4_PER are worked out per row as a percentage of the gross amount. For example,
        ' YemKesin 50 with BrutTutar 1000 gives 50 * 100 / 1000 = 5.
        Dim xmlDoc = New XDocument(declaration, New Object(0) {New XElement("PURCHASE_INVOICES",
                                  _list.Where(Function(row) row.Aktar And Not String.IsNullOrWhiteSpace(row.ARP_CODE)).Select(Function(row) New XElement("INVOICE",
                                                                                             New XAttribute("DBOP", "INS"),
                                                                                             New XElement("TYPE", "26"),
                                                                                             New XElement("NUMBER", ""),
                                                                                             New XElement("DATE", DATE_),
                                                                                             New XElement("TIME", TIME_),
                                                                                             New XElement("DOC_DATE", DATE_),
                                                                                             New XElement("ARP_CODE", row.ARP_CODE),
                                                                                             New XElement("TRANSACTIONS",
                                                                                                          New XElement("TRANSACTION",
                                                                                                                       New XElement("TYPE", "0"),
                                                                                                                       New XElement("MASTER_CODE", MASTER_CODE),
                                                                                                                       New XElement("QUANTITY", row.Miktar),
                                                                                                                       New XElement("PRICE", row.BirimFiyat),
                                                                                                                       New XElement("UNIT_CODE", UNIT_CODE)
                                                                                                                       )
                                                                                                          ),
                                                                                             New XElement("STOPAJ_RATE", STOPAJ),
                                                                                             New XElement("SSDF_RATE", SSDF),
                                                                                             New XElement("BAGKUR_RATE", BAGKUR),
                                                                                             New XElement("BORSA_RATE", BORSA),
                                                                                             New XElement("KOMISYON_RATE", KOMISYON),
                                                                                             New XElement("KOMKDV_RATE", KOMKDV),
                                                                                             New XElement("EK1_PER", EK1),
                                                                                             New XElement("EK2_PER", EK2),
                                                                                             New XElement("EK3_PER", row.YemKesin * 100 / row.BrutTutar),
                                                                                             New XElement("EK4_PER", row.DigerKesin * 100 / row.BrutTutar),
                                                                                             New XElement("EK5_PER", EK5)
                                                                                             )))})

        Return xmlDoc

    End Function
End Class

''' <summary>
''' Holds one spreadsheet line. Sira is the 1-based order among kept rows and is the key SetAktar
''' uses. A row is exported only when Aktar is True and ARP_CODE is not blank.
''' </summary>
Public Class KooperatifBirligiRow
    Public Property Sira As Integer
    Public Property AdSoyad As String
    Public Property TCNo As String
    Public Property Firma As String
    Public Property ToplamaMerkezi As String
    Public Property KuruMadde As Double
    Public Property Miktar As Double
    Public Property BirimFiyat As Double
    Public Property BrutTutar As Double
    Public Property YemKesin As Double
    Public Property DigerKesin As Double
    Public Property Aktar As Boolean
    Public Property ARP_CODE As String
    Public Property ARP_DEF As String
End Class
