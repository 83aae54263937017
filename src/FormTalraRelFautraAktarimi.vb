' Fetches invoices for a date range from a SOAP invoice-transfer service, converts them into local
' invoice, line and card objects, and lets the user pick which ones to export as XML. The list
' button drives the flow: it builds the request, maps each service invoice and its detail lines,
' and drops invoices already in the database. KartKontrol then matches clients, goods and services
' against existing cards. Anything not found is queued in the card lists for the transfer forms
' and flagged with Exists = False. The two grids show invoices and the focused invoice's lines,
' and CellValueChanged handlers write grid edits back to the objects by Id.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports SOLRETOR.Core
Imports SOLRETOR.LOGO.Models
Imports SOLRETOR.LOGO.Managers
Imports SOLRETOR.Transfer
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports System.ComponentModel
Public Class FormTalraRelFautraAktarimi

#Region "Değişkenler"
    ''' <summary>
    ''' Invoices from the last listing, rebuilt on every list click and narrowed by KartKontrol; the
    ''' XML export and the grid write-back handlers work on this list.
    ''' </summary>
    Private _faturalar As List(Of XXX_XX_INVOICE)
    ''' <summary>
    ''' Client, goods and service cards with no database match, collected by KartKontrol with one
    ''' entry per code and passed to the matching transfer form.
    ''' </summary>
    Private _clcard As List(Of XXX_CLCARD)
    Private _items As List(Of XXX_ITEMS)
    Private _srvcard As List(Of XXX_SRVCARD)
    ''' <summary>
    ''' Italic font created on the first missing-row style and shared by both grids, so it is
    ''' disposed once when the form closes.
    ''' </summary>
    Private _italikFont As Font
#End Region

    Private Sub FormTalraRelFautraAktarimi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If _italikFont IsNot Nothing Then _italikFont.Dispose()
    End Sub

    Private Sub FormTalraRelFautraAktarimi_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only the settings dialog is shown here; loading continues whether or not the user
        ' completes the service settings.
        If Not FormTalraRelFaturaAktarimiAyarlar.ServisBilgileriTamamMi Then
            XtraMessageBox.Show("Öncelikle servis bilgilerini doldurmalısınız.", "Servis")
            Dim frm As New FormTalraRelFaturaAktarimiAyarlar
            frm.ShowDialog()
        End If

        ' Moves back to the first day of the current month while keeping the time of day, e.g. on
        ' the 17th it subtracts 16 days.
        dtBaslangicTarihi.EditValue = Date.Now.AddDays(-1 * Date.Now.Day + 1)
        dtBitisTarihi.EditValue = Date.Now

        ' Applies the edit toggle's initial state to the grid columns before any data is listed.
        DuzenlemeAcKapa(btnDuzenlemeAcKapa.EditValue)

    End Sub

    Private Sub btnAyarlar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAyarlar.ItemClick
        Dim frm As New FormTalraRelFaturaAktarimiAyarlar
        frm.ShowDialog()
    End Sub

    Private Sub btnListele_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnListele.ItemClick

        ' Listing stops until the settings are complete, because the service credentials and unit
        ' set codes used below come from that form.
        If Not FormTalraRelFaturaAktarimiAyarlar.BilgilerTamamMi Then
            XtraMessageBox.Show("Ayarlar bölümünde eksik bilgiler bulunmaktadır.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Dim frm As New FormTalraRelFaturaAktarimiAyarlar
            frm.ShowDialog()
            Exit Sub
        End If

        'Tarih kontrolleri yapılıyor.

        Dim baslangicTarihi As Date = CDate(dtBaslangicTarihi.EditValue)
        Dim bitisTarihi As Date = CDate(dtBitisTarihi.EditValue)

        If bitisTarihi < baslangicTarihi Then
            XtraMessageBox.Show("Başlangıç tarihi bitiş tarihinden küçük olmalıdır.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' A range of exactly 180 days passes, but 180 days plus any fraction is rejected, since
        ' the comparison is on the full TimeSpan.
        If bitisTarihi.Subtract(baslangicTarihi) > New TimeSpan(180, 0, 0, 0, 0) Then
            XtraMessageBox.Show("Tarih aralığı 6 aydan küçük olmalıdır.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim kullaniciKodu As String = FormTalraRelFaturaAktarimiAyarlar.ServisKullaniciKodu
        Dim parola As String = FormTalraRelFaturaAktarimiAyarlar.ServisParola
        Dim satinalmaFaturalariniListele As Boolean = FormTalraRelFaturaAktarimiAyarlar.SatinalmaFaturalariListelensinMi

        'invoiceRequest objesi hazırlanır.
        Dim oInvReq As New tr.com.velrenia.bos.invoiceRequest

        oInvReq.BAYI_KODU = kullaniciKodu 'Bayi kodu bilgisi
        ' The quoted slashes keep the separator literal, so the day/month/year text does not
        ' depend on the current culture's date separator.
        oInvReq.START_DATE = CDate(dtBaslangicTarihi.EditValue).ToString("dd'/'MM'/'yyyy") 'Liste Başlangıç Tarihi
        oInvReq.END_DATE = CDate(dtBitisTarihi.EditValue).ToString("dd'/'MM'/'yyyy") 'Liste Bitiş Tarihi
        oInvReq.CUSVEN_FLAG = "?"
        oInvReq.INV_TYPE = ""

        Dim faturaTransferWsImplService As New tr.com.velrenia.bos.FaturaTransferWsImplService
        ' The same user code is sent both as BAYI_KODU in the request and as the network
        ' credential user name.
        faturaTransferWsImplService.Credentials = New System.Net.NetworkCredential(kullaniciKodu, parola)

        'Servis çağrılır ve fatura listesi alınır.
        Dim faturaCevap As tr.com.velrenia.bos.invoiceResponse = faturaTransferWsImplService.getInvoiceList(oInvReq)

        'Tipleri iş mantığı gereği orjinal nesne yapılarına dönüştürülür.
        _faturalar = New List(Of XXX_XX_INVOICE)
        ' Existing invoices are read once so that any service invoice whose number is already
        ' stored as a FICHENO is skipped below.
        Dim faturaManager As New XXX_XX_INVOICEManager(Genel.Sql)
        faturaManager.Read()

        If faturaCevap.FATURA_MASTER IsNot Nothing Then

            'UNIT_CODE NULL geliyor.
            'MEMO NULL geliyor.

            For Each item As tr.com.velrenia.bos.faturaTransferMaster In faturaCevap.FATURA_MASTER

                ' FaturaTuru returns -1 for unsupported types, and for purchase invoices when the
                ' setting is off; such invoices are not imported.
                Dim turKodu As Int16 = FaturaTuru(item.INV_TYPE, satinalmaFaturalariniListele)
                If turKodu = -1 Then
                    Continue For
                Else
                    If faturaManager.List.Any(Function(x) x.FICHENO = item.INV_NO) Then Continue For
                End If

                Dim fatura As New XXX_XX_INVOICE
                fatura.Selected = False
                fatura.TRCODE = turKodu
                fatura.FICHENO = item.INV_NO
                fatura.DOCODE = item.INV_NO
                ' Parsed with the same literal-slash format the request uses, so a date in another
                ' layout throws here.
                fatura.DATE_ = Date.ParseExact(item.INV_DATE, "dd'/'MM'/'yyyy", Nothing)
                fatura.GROSSTOTAL = item.TOPLAM_TUTAR
                fatura.TOTALVAT = item.KDV
                ' Trimmed first so the 11-character check below measures the identity value
                ' without padding.
                item.KIMLIK_NO = item.KIMLIK_NO.Trim

                Dim clcard As New XXX_CLCARD
                clcard.CODE = item.CUSVEN_CODE
                clcard.DEFINITION_ = item.CUSVEN_NAME
                clcard.ADDR1 = item.ADRESS1
                ' ADRESS2 and ADRESS3 are joined without a separator.
                clcard.ADDR2 = item.ADRESS2 & item.ADRESS3
                clcard.TAXOFFICE = item.TAX_OFFICE
                ' An 11-character identity is stored as TCKNO and marks the card as a person; any
                ' other length goes to TAXNR instead.
                clcard.TAXNR = If(item.KIMLIK_NO.Length <> 11, item.KIMLIK_NO, "")
                clcard.TCKNO = If(item.KIMLIK_NO.Length = 11, item.KIMLIK_NO, "")
                clcard.ISPERSCOMP = (item.KIMLIK_NO.Length = 11)
                clcard.TELNRS1 = item.TEL1
                clcard.TELNRS2 = item.TEL2
                clcard.CITYCODE = item.CITY_CODE
                clcard.COUNTRYCODE = "TR"
                clcard.COUNTRY = "TÜRKİYE"

                fatura.CLIENT = clcard
                ' This reference comes from a card that is not yet saved; KartKontrol replaces
                ' both CLIENT and CLIENTREF when a stored card matches.
                fatura.CLIENTREF = clcard.LOGICALREF

                ' Line numbers restart for each invoice, and every discount line uses a number
                ' too, so a discounted goods line followed by a plain one gives 1, 2, 3.
                Dim siraNo As Int16 = 0

                For Each fatSatir As tr.com.velrenia.bos.faturaTransferDetay In item.FATURA_DETAYLARI

                    siraNo += 1
                    Dim logoStLine As New XXX_XX_STLINE
                    ' Lines start selected while invoices start unselected, so the user picks
                    ' whole invoices and their lines go along.
                    logoStLine.Selected = True

                    'Mal satırı eklenir
                    logoStLine.LINETYPE = If(fatSatir.SRV_SKU = "I", STLINEType.Service, STLINEType.Mal)
                    logoStLine.STOCKCODE = fatSatir.SKU
                    logoStLine.STOCKNAME = fatSatir.SKU_NAME
                    logoStLine.AMOUNT = fatSatir.LINE_MIKTAR
                    logoStLine.PRICE = fatSatir.LINE_FIYAT
                    logoStLine.UNIT_CODE = If(fatSatir.SRV_SKU = "I", "SAAT", "ADET")
                    logoStLine.VAT = fatSatir.TAX_RATE
                    logoStLine.INVOICELNNO = siraNo
                    logoStLine.GLOBTRANS = 0
                    ' Tax is taken from the net line amount, e.g. LINE_TUTAR 200 at rate 18 gives
                    ' VATAMNT 36 and TOTAL 236.
                    logoStLine.VATAMNT = fatSatir.LINE_TUTAR * fatSatir.TAX_RATE / 100
                    logoStLine.TOTAL = fatSatir.LINE_TUTAR * (fatSatir.TAX_RATE / 100 + 1)
                    fatura.TRANSACTIONS.Add(logoStLine)

                    'Varsa indirim satırı eklenir
                    If fatSatir.LINE_ISK <> "0" Then

                        siraNo += 1
                        Dim iskontoSatiri As New XXX_XX_STLINE
                        iskontoSatiri.Selected = True
                        iskontoSatiri.LINETYPE = STLINEType.DiscountOrSurcharge
                        iskontoSatiri.DISCPER = fatSatir.LINE_ISK
                        ' The discount amount is list price minus the net amount, e.g. price 50,
                        ' quantity 4 and LINE_TUTAR 180 give 20; it is also summed into
                        ' TOTALDISCOUNTS.
                        iskontoSatiri.TOTAL = fatSatir.LINE_FIYAT * fatSatir.LINE_MIKTAR - fatSatir.LINE_TUTAR
                        iskontoSatiri.INVOICELNNO = siraNo
                        iskontoSatiri.GLOBTRANS = 0
                        fatura.TOTALDISCOUNTS += iskontoSatiri.TOTAL
                        fatura.TRANSACTIONS.Add(iskontoSatiri)

                    End If

                Next fatSatir

                ' E.g. gross 1000, VAT 180 and discounts 20 give a net total of 1160.
                fatura.NETTOTAL = fatura.GROSSTOTAL + fatura.TOTALVAT - fatura.TOTALDISCOUNTS

                _faturalar.Add(fatura)

            Next item

        Else
            XtraMessageBox.Show("Herhangi bir veri görüntülenemedi.", "Boş Veri", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

        btnXMLKaydet.Enabled = _faturalar.Count > 0
        btnDuzenlemeAcKapa.Enabled = _faturalar.Count > 0

        ' KartKontrol must run before binding because it replaces clients, sets Exists and can
        ' remove e-invoices from _faturalar.
        KartKontrol()
        _faturalar = _faturalar.OrderBy(Function(x) x.DATE_).ToList
        ' The grid is bound to a table built from the list, so edits reach the invoice objects
        ' only through the CellValueChanged handlers.
        GridControl1.DataSource = _faturalar.List2DataTable

    End Sub

    ''' <summary>
    ''' Resolves each invoice's client and lines against stored cards, queues missing cards once per
    ''' code, and sets Exists flags that drive row colouring, selection locks and the final filter.
    ''' </summary>
    Private Sub KartKontrol()

        Dim clcardManager As New XXX_CLCARDManager(Genel.Sql)
        Dim menserciKartiAlinsinMi As Boolean

        Dim itemsManager As New XXX_ITEMSManager(Genel.Sql)
        Dim birimSeti As String

        Dim srvcardManager As New XXX_SRVCARDManager(Genel.Sql)

        ' Existing cards are read only when there is something to check; with no invoices the
        ' lists are simply reset.
        If _faturalar.Count > 0 Then
            clcardManager.Read()
            itemsManager.Read()
            srvcardManager.Read()
        End If

        _clcard = New List(Of XXX_CLCARD)
        _items = New List(Of XXX_ITEMS)
        _srvcard = New List(Of XXX_SRVCARD)

        birimSeti = FormTalraRelFaturaAktarimiAyarlar.BirimSetiKoduMalzeme
        Dim hizBirimSeti As String = FormTalraRelFaturaAktarimiAyarlar.BirimSetiKoduHizmet 'srvCard

        ' When this setting is off, invoices whose matched client accepts e-invoices skip line
        ' checks and are removed after the loop.
        menserciKartiAlinsinMi = FormTalraRelFaturaAktarimiAyarlar.EFaturalarListelensinMi

        _faturalar.ForEach(
            Sub(x)
                ' A stored client matches either on CODE or on DEFINITION2 holding the service
                ' code; the first match found is used.
                If clcardManager.List.Any(Function(y) y.CODE = x.CLIENT.CODE Or y.DEFINITION2 = x.CLIENT.CODE) Then
                    Dim card = clcardManager.List.First(Function(y) y.CODE = x.CLIENT.CODE Or y.DEFINITION2 = x.CLIENT.CODE)
                    x.CLIENT = card
                    x.CLIENTREF = card.LOGICALREF
                    x.Exists = True
                    ' EINVOICE is taken only from a matched card, so invoices for new clients keep
                    ' the value the invoice object started with.
                    x.EINVOICE = card.ACCEPTEINV

                ElseIf Not _clcard.Any(Function(y) y.CODE = x.CLIENT.CODE) Then
                    _clcard.Add(x.CLIENT)
                    x.Exists = False
                Else
                    x.Exists = False
                End If

                ' Exit Sub leaves only the lambda, so line checks for this invoice are skipped and
                ' the loop moves on to the next invoice.
                If x.EINVOICE = 1 And Not menserciKartiAlinsinMi Then Exit Sub

                For Each satir In x.TRANSACTIONS

                    If satir.LINETYPE = STLINEType.Mal Then
                        satir.Exists = True
                        ' Goods match on CODE or NAME3; a miss queues a new goods card with the
                        ' unit set from settings, which must therefore convert to an integer.
                        If Not itemsManager.List.Any(Function(y) y.CODE = satir.STOCKCODE Or y.NAME3 = satir.STOCKCODE) Then
                            If Not _items.Any(Function(y) y.CODE = satir.STOCKCODE) Then
                                _items.Add(New XXX_ITEMS With
                                           {.Selected = False,
                                            .CARDTYPE = 1,
                                            .CODE = satir.STOCKCODE,
                                            .NAME = satir.STOCKNAME,
                                            .UNITSETREF = CInt(birimSeti),
                                            .VAT = satir.VAT,
                                            .MTRLBRWS = 1,
                                            .PURCHBRWS = 1,
                                            .SALESBRWS = 1})
                            End If
                            satir.Exists = False
                        End If

                    ElseIf satir.LINETYPE = STLINEType.Service Then
                        satir.Exists = True
                        ' Services match on CODE or DEFINITION2 and must also have the Hizmet card
                        ' type, so a stored card with another type does not count.
                        If Not srvcardManager.List.Any(Function(y) (y.CODE = satir.STOCKCODE Or y.DEFINITION2 = satir.STOCKCODE) And y.CARDTYPE = SRVCARDType.Hizmet) Then
                            If Not _srvcard.Any(Function(y) y.CODE = satir.STOCKCODE And y.CARDTYPE = SRVCARDType.Hizmet) Then
                                _srvcard.Add(New XXX_SRVCARD With
                                             {.Selected = False,
                                             .CARDTYPE = SRVCARDType.Hizmet,
                                             .CODE = satir.STOCKCODE,
                                             .DEFINITION_ = satir.STOCKNAME,
                                             .UNITSETREF = CInt(hizBirimSeti),
                                             .VAT = satir.VAT})
                            End If
                            satir.Exists = False
                        End If

                    ElseIf satir.LINETYPE = STLINEType.DiscountOrSurcharge Then
                        satir.Exists = True
                    End If

                Next satir

            End Sub)

        ' Invoices skipped at the e-invoice exit are dropped here, so their line flags never
        ' matter.
        If Not menserciKartiAlinsinMi Then _faturalar = _faturalar.Where(Function(x) x.EINVOICE = 0).ToList

        btnCariKartlar.Enabled = _clcard.Count > 0
        btnMalzemeler.Enabled = _items.Count > 0
        btnHizmetler.Enabled = _srvcard.Count > 0

        ' Runs after the filter so that invoice Exists also reflects lines whose cards are
        ' missing.
        FaturaSatirKontrol()

        XtraMessageBox.Show(_faturalar.Count & " adet fatura okundu.", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Maps the service's invoice type text to the local TRCODE; several service types share one
    ''' code, and any unlisted type returns -1 so the caller skips it.
    ''' </summary>
    Private Function FaturaTuru(servisFaturaTuru As String, satinalmaFaturalariniListele As Boolean) As Int16

        Select Case servisFaturaTuru
            Case "1"
                Return If(satinalmaFaturalariniListele, 1, -1)
            Case "2"
                Return 8
            Case "3"
                Return 8
            Case "4"
                Return 6
            Case "5"
                Return 8
            Case "6"
                Return 9
            Case "13"
                Return 9
            Case "14"
                Return 8
            Case "15"
                Return 9
            Case "17"
                Return 9
            Case "18"
                Return 9
            Case Else
                Return -1
        End Select

    End Function

    ''' <summary>
    ''' Only clears the invoice flag; an invoice already marked missing because of its client stays
    ''' missing even if all lines exist.
    ''' </summary>
    Private Sub FaturaSatirKontrol()
        For Each fatura In _faturalar
            If fatura.TRANSACTIONS.Any(Function(x) x.Exists = False) Then fatura.Exists = False
        Next
    End Sub

    Private Sub btnXMLKaydet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnXMLKaydet.ItemClick

        ' Commits a pending checkbox edit so its Selected value reaches the invoice object before
        ' the filter below.
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()

        Dim seciliFaturalar As List(Of XXX_XX_INVOICE) = _faturalar.Where(Function(x) x.Selected).ToList

        If seciliFaturalar.Count = 0 Then
            XtraMessageBox.Show("Seçim yapmalısınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim kayit As New SaveFileDialog()
        kayit.Filter = "XML Dosyası |*.xml"

        If kayit.ShowDialog <> DialogResult.OK Then Exit Sub

        ' This manager is not read from the database; the selected invoices are added to its list
        ' and that list is written to the chosen file.
        Dim faturaManager As New XXX_XX_INVOICEManager(Genel.Sql)

        seciliFaturalar.ForEach(Sub(x) faturaManager.List.Add(x))
        faturaManager.SaveAsXML(kayit.FileName)

        XtraMessageBox.Show(faturaManager.List.Count & " adet fatura XML olarak kaydedildi.", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub btnCariKartlar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnCariKartlar.ItemClick
        ' The form gets this list instance, so it reflects the last listing and is replaced on the
        ' next one.
        Dim frm As New FormAktarimCLCARD(_clcard)
        frm.ShowDialog()
    End Sub

    Private Sub btnMalzemeler_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnMalzemeler.ItemClick
        Dim frm As New FormAktarimITEMS(_items)
        frm.ShowDialog()
    End Sub

    Private Sub btnHizmetler_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnHizmetler.ItemClick
        Dim frm As New FormAktarimSRVCARD(_srvcard)
        frm.ShowDialog()
    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged

        ' Rows are tied to invoices through the Id column, because the grid shows a table rather
        ' than the objects themselves.
        Dim id As String = GridView1.GetRowCellValue(e.RowHandle, "Id")
        Dim editedItem = _faturalar.Where(Function(x) x.Id = id).First
        ' "CLIENT.CODE" and "CLIENT.DEFINITION_" are set on the invoice's CLIENT card.
        Dim ad = e.Column.FieldName.Split("."c)
        Dim hedef As Object = If(ad.Length = 2, editedItem.CLIENT, editedItem)
        ' The property is set by reflection, so a column whose field name has no matching property
        ' on the target throws here.
        hedef.GetType.GetProperty(ad.Last).SetValue(hedef, e.Value, Nothing)

    End Sub

    Private Sub GridView2_CellValueChanged(sender As Object, e As Views.Base.CellValueChangedEventArgs) Handles GridView2.CellValueChanged
        Dim selectedRow() = GridView2.GetSelectedRows()
        ' Ignores changes while no data row is selected in the line grid.
        If selectedRow.Length = 0 OrElse selectedRow(0) < 0 Then Exit Sub

        Dim id As String = GridView2.GetRowCellValue(e.RowHandle, "Id")
        ' Lines are looked up by Id across all invoices, since the line grid only shows the
        ' focused invoice.
        Dim editedItem As XXX_XX_STLINE = _faturalar.SelectMany(Function(x) x.TRANSACTIONS).First(Function(x) x.Id = id)
        ' Whatever column changed, the new value is written to UNIT_CODE.
        editedItem.UNIT_CODE = e.Value
    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Negative handles, such as group rows, have no TRANSACTIONS value to show.
        If e.FocusedRowHandle < 0 Then Exit Sub
        Dim transactions As Object = GridView1.GetRowCellValue(e.FocusedRowHandle, "TRANSACTIONS")
        Dim transactionsList = DirectCast(transactions, List(Of XXX_XX_STLINE))
        GridControl2.DataSource = transactionsList.List2DataTable
    End Sub

    Private Sub GridView1_ShowingEditor(sender As Object, e As CancelEventArgs) Handles GridView1.ShowingEditor
        Dim exists As Boolean = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "Exists")
        ' Rows whose client or lines are missing cannot have their Selected box ticked, so
        ' invoices needing new cards cannot be exported; other columns are unaffected.
        e.Cancel = Not exists And GridView1.FocusedColumn.FieldName = "Selected"
    End Sub

    Private Sub GridView1_RowStyle(sender As Object, e As Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        If e.RowHandle < 0 Then Exit Sub
        Dim exists As Boolean = GridView1.GetRowCellValue(e.RowHandle, "Exists")
        If Not exists Then
            e.Appearance.ForeColor = Color.Red
            ' The font is built from the appearance of the first row styled and reused for every
            ' later row in both grids.
            If _italikFont Is Nothing Then _italikFont = New Font(e.Appearance.Font, FontStyle.Italic)
            e.Appearance.Font = _italikFont
        End If
    End Sub

    Private Sub GridView2_RowStyle(sender As Object, e As Views.Grid.RowStyleEventArgs) Handles GridView2.RowStyle
        Dim exists As Boolean = GridView2.GetRowCellValue(e.RowHandle, "Exists")
        If Not exists Then
            e.Appearance.ForeColor = Color.Red
            If _italikFont Is Nothing Then _italikFont = New Font(e.Appearance.Font, FontStyle.Italic)
            e.Appearance.Font = _italikFont
        End If
    End Sub

    Private Sub btnDuzenlemeAcKapa_EditValueChanged(sender As Object, e As EventArgs) Handles btnDuzenlemeAcKapa.EditValueChanged
        DuzenlemeAcKapa(btnDuzenlemeAcKapa.EditValue)
    End Sub

    ''' <summary>
    ''' Toggles editing of invoice and line cells; Selected and EINVOICE keep their own column
    ''' settings so selection always works.
    ''' </summary>
    Private Sub DuzenlemeAcKapa(value As Boolean)
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()
        ' The confirmation reads the toggle itself rather than the argument; declining resets the
        ' toggle to off and leaves the columns unchanged in this call.
        If btnDuzenlemeAcKapa.EditValue Then
            If Not XtraMessageBox.Show("Düzenlemeyi açmak istediğinize emin misiniz?", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                btnDuzenlemeAcKapa.EditValue = False
                Exit Sub
            End If
        End If
        For Each col As DevExpress.XtraGrid.Columns.GridColumn In GridView1.Columns
            If col.FieldName <> "Selected" And col.FieldName <> "EINVOICE" Then
                col.OptionsColumn.AllowEdit = value
            End If
        Next
        GridView2.OptionsBehavior.Editable = value
        btnDuzenlemeAcKapa.Caption = If(btnDuzenlemeAcKapa.EditValue, "Düzenleme: Açık", "Düzenleme: Kapalı")
    End Sub

    Private Sub GridView1_RowCellClick(sender As Object, e As Views.Grid.RowCellClickEventArgs) Handles GridView1.RowCellClick
        If e.Button = MouseButtons.Right Then
            ' The click point is relative to the grid, so it is converted to screen coordinates
            ' for the popup.
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub btnPopupTumunuIsaretle_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPopupTumunuIsaretle.ItemClick
        TumunuIsaretleKaldir(True)
    End Sub

    Private Sub btnPopupTumununIsaretiniKaldir_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPopupTumununIsaretiniKaldir.ItemClick
        TumunuIsaretleKaldir(False)
    End Sub

    ''' <summary>
    ''' Works through grid row handles 0 to DataRowCount - 1 and touches only rows with Exists set,
    ''' following the same rule as ShowingEditor.
    ''' </summary>
    Private Sub TumunuIsaretleKaldir(value As Boolean)
        Dim count = GridView1.DataRowCount
        For i = 0 To count - 1
            If GridView1.GetRowCellValue(i, "Exists") Then GridView1.SetRowCellValue(i, "Selected", value)
        Next
    End Sub

    Private Sub btnTumunuIsaretleGrup_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles btnTumunuIsaretleGrup.CheckedChanged
        TumunuIsaretleKaldirGrup(True)
    End Sub

    Private Sub btnTumununIsaretiniKaldirGrup_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnTumununIsaretiniKaldirGrup.ItemClick
        TumunuIsaretleKaldirGrup(False)
    End Sub

    ''' <summary>
    ''' Takes the TRCODE of the first selected row and applies the value to every existing row with
    ''' that code, e.g. a selected row with TRCODE 8 marks all existing rows with TRCODE 8.
    ''' </summary>
    Private Sub TumunuIsaretleKaldirGrup(value As Boolean)
        Dim selectedRow() = GridView1.GetSelectedRows()
        If selectedRow.Length = 0 OrElse selectedRow.First < 0 Then Exit Sub
        Dim trCode As INVOICEType = CType(GridView1.GetRowCellValue(selectedRow(0), "TRCODE"), Int16)
        Dim count = GridView1.DataRowCount
        For i = 0 To count - 1
            If GridView1.GetRowCellValue(i, "Exists") And GridView1.GetRowCellValue(i, "TRCODE") = trCode Then
                GridView1.SetRowCellValue(i, "Selected", value)
            End If
        Next
    End Sub

End Class
