' Loads an XML export and turns each header element into an INVOICE held by xmlManager, choosing a
' converter class in JALLEREN by the header's module code through reflection. Each invoice then
' gets its account matched, its tax number kept, withholding applied and its line codes checked
' against the service and material cards. BSSGD invoices that share a number are merged. Once the
' loop ends, dialogs list unmatched codes, faulty headers and unknown types, and the instance then
' serves header and line tables to the caller. ConnectionString must be set before the constructor
' runs.
Imports DevExpress.XtraEditors
Imports SOLRETOR.LOGOEslestirme.Turler

Public Class SOLRETORXmlReader
    ''' <summary>
    ''' Shared, and read by the constructor for the account, service card and material card lookups,
    ''' so it has to be assigned before any instance is created.
    ''' </summary>
    Public Shared ConnectionString As String
    Private xmlManager As New SOLRETOR.Transfer.XMLTransferManager
    ''' <summary>
    ''' Keys are master codes that failed the card check, and values are a kind label plus the
    ''' description. GetLinesDataTable reads it later to flag lines.
    ''' </summary>
    Private dic As Dictionary(Of String, String)

    Public Sub New(xmlUri As String)
        Dim cariSecim = DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.CariSecim)
        Dim cariKod As New SOLRETOR.LOGOEslestirme.CariKod(ConnectionString, sqlservermodul.firma.Split("-"c)(0), cariSecim)
        Dim xml As XDocument
        ' Ignoring the DTD and clearing the resolver stop the reader from fetching any external
        ' DTD or entity the file references.
        Dim settings As New Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Ignore, .XmlResolver = Nothing}
        Using reader As Xml.XmlReader = System.Xml.XmlReader.Create(xmlUri, settings)
            xml = XDocument.Load(reader)
        End Using
        Dim hataliSayisi, BilnmeyenSayisi As Integer
        Dim bilinmeyenliste As New List(Of String())
        Dim hatalilar As New List(Of String())
        dic = New Dictionary(Of String, String)
        Dim hizmetEslesme As New HizmetKartlari(ConnectionString, sqlservermodul.firma.Split("-"c)(0))
        Dim malzemeEslesme As New MalzemeKartlari(ConnectionString, sqlservermodul.firma.Split("-"c)(0))
        Dim tevkifatPay As Integer = DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.TevkifatPay)
        Dim tevkifatPayda As Integer = DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.TevkifatPayda)
        Dim boslukTemizle As Boolean = StokAyarlar.BoslukTemizle()
        ' -1 is only a placeholder, because adet is read only when boslukTemizle is true.
        Dim adet As Integer = If(boslukTemizle, StokAyarlar.BoslukTemizleAdet(), -1)
        ' Counts the invoices that are read. A BSSGD invoice merged into an earlier one subtracts
        ' one here to cancel its own increment at the end of the loop, so each merged group counts
        ' once.
        Dim inbound As Integer = 0

        For Each header As XElement In xml.Descendants("_-FO_-EF_UBL21TR12")
            Dim belgeTur As String = header.Descendants("DOCUMENT_MODUL_CODE").ElementAtOrDefault(0).Value
            ' These three module codes all go through the ISSMK converter.
            If belgeTur = "ISYPF" Or belgeTur = "ISSYY" Or belgeTur = "ISPDI" Then
                belgeTur = "ISSMK"
            End If
            ' A type named after the module code in JALLEREN must expose a public static
            ' Convert(XElement) returning an INVOICE; otherwise the header is listed as unknown or
            ' faulty.
            Dim typ As Type = Type.[GetType]("JALLEREN." & belgeTur)
            ' Type.GetType gives Nothing when no such type exists in the searched assemblies, and
            ' the header then goes to the unknown list rather than the faulty one.
            If typ = Nothing Then
                BilnmeyenSayisi += 1
                Dim tur(1) As String
                tur(0) = belgeTur
                tur(1) = header.ToString()
                bilinmeyenliste.Add(tur)
            Else
                Try
                    ' A type without a public static Convert makes GetMethod return Nothing, so
                    ' Invoke throws. The catch below then records the header as faulty, just as it
                    ' does for a result that is not an INVOICE.
                    Dim item As Object = typ.GetMethod("Convert", Reflection.BindingFlags.[Static] Or Reflection.BindingFlags.[Public]).Invoke(Nothing, {header})
                    Dim inv As SOLRETOR.Transfer.INVOICE = DirectCast(item, SOLRETOR.Transfer.INVOICE)
                    Dim c = cariKod.Cari(inv.ARP_CODE)
                    If c IsNot Nothing Then
                        inv.EINVOICE = c.ACCEPTEINV
                    End If

                    ' The length is counted with spaces removed but the stored value keeps them.
                    ' For example, "12345 67890" counts as 10 and goes to VKNO, while 11 digits go
                    ' to TCNO. This has to run before the next step, which overwrites ARP_CODE.
                    If inv.ARP_CODE.Replace(" ", "").Length = 10 Then
                        inv.Columns("VKNO") = inv.ARP_CODE
                    ElseIf inv.ARP_CODE.Replace(" ", "").Length = 11 Then
                        inv.Columns("TCNO") = inv.ARP_CODE
                    End If

                    ' An empty result means no account matched, and CariEslesme records that.
                    inv.ARP_CODE = cariKod.CariNo(inv.ARP_CODE)
                    inv.Columns("CariEslesme") = If(inv.ARP_CODE.Length = 0, "YOK", "VAR")
                    If DRAVIRIOAyarlar.BelgeNoAktarilsinMi Then
                        inv.DOC_NUMBER = inv.NUMBER
                    Else
                        inv.DOC_NUMBER = ""
                    End If

                    inv.Columns("TEVKIFAT") = False
                    ' Lines of any TYPE other than 2 get the configured ratio. With settings 9 and
                    ' 10, each of those lines gets DEDUCTION_PART1 = 9 and DEDUCTION_PART2 = 10.
                    If TevkifatVarMi(header) Then
                        inv.Columns("TEVKIFAT") = True
                        For Each tran In inv.TRANSACTIONS.Where(Function(x) x.TYPE <> 2)
                            tran.DEDUCTION_PART1 = tevkifatPay
                            tran.DEDUCTION_PART2 = tevkifatPayda
                        Next
                    End If
                    ' A later BSSGD invoice whose non-empty NUMBER matches one already listed adds
                    ' its net and VAT to that one, and only its first transaction is appended. For
                    ' example, nets of 100 and 50 give one entry with 150.
                    If inv.AUXIL_CODE = "BSSGD" Then
                        Dim currentblsgd = xmlManager.List.Where(Function(x) x.NUMBER <> "" And x.NUMBER = inv.NUMBER).FirstOrDefault()
                        If currentblsgd Is Nothing Then
                            xmlManager.AddInvoice(inv)
                        Else
                            currentblsgd.TOTAL_NET += inv.TOTAL_NET
                            currentblsgd.TOTAL_VAT += inv.TOTAL_VAT
                            currentblsgd.TRANSACTIONS.Add(inv.TRANSACTIONS(0))
                            inbound -= 1
                        End If
                    Else
                        xmlManager.AddInvoice(inv)
                    End If
                    For Each tran As SOLRETOR.Transfer.TRANSACTION In inv.TRANSACTIONS
                        ' Lines with DETAIL_LEVEL set skip the space cleaning and the card check.
                        If tran.DETAIL_LEVEL Then
                            Continue For
                        End If
                        ' Runs of spaces collapse to adet spaces, so "AB   C" with adet 1 becomes
                        ' "AB C" before the lookup.
                        If boslukTemizle Then
                            Dim splited() As String = tran.MASTER_CODE.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                            tran.MASTER_CODE = String.Join("".PadLeft(adet, " "), splited)
                        End If


                        ' Only TYPE 4 (service) and TYPE 0 (material) lines are checked. A code
                        ' that repeats overwrites its earlier entry, so it is listed once.
                        If tran.TYPE = 4 Then
                            If Not hizmetEslesme.KontrolEt(tran.MASTER_CODE) Then
                                dic(tran.MASTER_CODE) = "Hizmet:  " & tran.MASTER_DEF
                            End If

                        ElseIf tran.TYPE = 0 Then
                            If Not malzemeEslesme.KontrolEt(tran.MASTER_CODE) Then
                                dic(tran.MASTER_CODE) = "Malzeme: " & tran.MASTER_DEF
                            End If
                        End If
                    Next
                    inbound += 1
                Catch ex As Exception
                    ' The module code is read again from the header, so the list shows the code as
                    ' it appears in the file rather than the mapped ISSMK.
                    hatalilar.Add({header.Descendants("DOCUMENT_MODUL_CODE").ElementAtOrDefault(0).Value, header.ToString()})
                    hataliSayisi += 1
                End Try

            End If
        Next


        If dic.Keys.Count <> 0 Then
            Dim liste As New List(Of String())

            For i = 0 To dic.Keys.Count - 1
                ' Keys(i) and Values(i) enumerate the dictionary at the same position, which keeps
                ' each code paired with its label.
                Dim kod As String() = {dic.Keys(i), dic.Values(i)}
                liste.Add(kod)
            Next
            ' The three dialogs are modal and open one after another: unmatched codes, then faulty
            ' invoices, then unknown types.
            Dim frm As New DRAVIRIOBilinmeyenTurler(liste)
            frm.Text = "LOGO'da Olmayan Kodlar"
            frm.ShowDialog()
        End If

        If hataliSayisi <> 0 Then
            Dim frm As New DRAVIRIOBilinmeyenTurler(hatalilar)
            frm.Text = "Hatalı Faturalar"
            frm.ShowDialog()
        End If

        If BilnmeyenSayisi <> 0 Then

            Dim frm As New DRAVIRIOBilinmeyenTurler(bilinmeyenliste)
            frm.Text = "Bilinmeyen Fatura Türleri"
            frm.ShowDialog()
        End If

        If inbound <> 0 Then
            XtraMessageBox.Show(inbound & " adet fatura okundu.", "Okunan Fatura Adedi", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Public Function GetHeaderDataTable() As DataTable
        Return xmlManager.ConvertToDataTable()
    End Function
    ''' <summary>
    ''' The flag column is False when the line's code is a key in dic, meaning it failed the card
    ''' check. A missing key makes the indexer throw, and that sets the flag to True.
    ''' </summary>
    Public Function GetLinesDataTable(id As Integer) As DataTable
        Dim dt As DataTable = xmlManager.GetLines(id)

        For i = 0 To dt.Rows.Count - 1
            Dim masterCode As String = dt.Rows(i)("MASTER_CODE").ToString()
            Try
                Dim existlogo = dic(masterCode)
                dt.Rows(i)("EXIST_IN_LOGO") = False
            Catch ex As Exception
                dt.Rows(i)("EXIST_IN_LOGO") = True
            End Try

        Next

        Return dt
    End Function

    Public Sub SaveAsXML(ByVal table As DataTable)
        Dim sv As New SaveFileDialog
        sv.Filter = "XML | *.xml"

        ' Nothing is written unless the user confirms a file name.
        If sv.ShowDialog = DialogResult.OK Then
            xmlManager.SaveAsXML(sv.FileName, table)
            XtraMessageBox.Show("XML kayıt edildi.", "Başarılı", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Looks for a header note whose first child text contains "[KDV Tevkifatı]" and takes its
    ''' third space-separated word. "[KDV Tevkifatı] 0" gives "0" and so False, while any other word
    ''' gives True. A missing note or too few words throws, and the next element name is tried. If
    ''' neither works, the result is False.
    ''' </summary>
    Private Function TevkifatVarMi(element As XElement) As Boolean
        Try
            Dim v = element.Elements("_-ISISTR_-EF_HEADERNOTE").Where(Function(x) x.Elements.ElementAtOrDefault(0).Value.Contains("[KDV Tevkifatı]")).First.Elements()(0).Value.Split(" ")(2)
            If v = "0" Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
        End Try

        Try
            Dim v = element.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Elements.ElementAtOrDefault(0).Value.Contains("[KDV Tevkifatı]")).First.Elements()(0).Value.Split(" ")(2)
            If v = "0" Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
        End Try

        Return False
    End Function


End Class
