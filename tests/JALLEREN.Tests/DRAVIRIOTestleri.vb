Imports System.Drawing
Imports System.Xml.Linq
Imports JALLEREN.My

''' <summary>The DRAVIRIO - BSS screens and the SOLRETOR library beneath them, on exports written here.</summary>
Public Class DRAVIRIOTestleri
    ''' <summary>
    ''' The folder is created when the type is first used and is shared by every test.
    ''' CreateDirectory returns the existing folder when it is already there, so files of earlier
    ''' runs stay unless Cikti removes them.
    ''' </summary>
    Private Shared ReadOnly Klasorum As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dravirio_test")).FullName

    ' ---- an export as DRAVIRIO/BSS writes it: one _-FO_-EF_UBL21TR12 per invoice, children prefixed _-ISISTR_ or _-FO_ ----

    Private Shared Function Kayit(kod As String, numara As String, ParamArray ekler() As Object) As XElement
        ' A module code starting with BSS picks the _-FO_ prefix and the compact date and time
        ' forms (20260115, 14:30). Any other code picks _-ISISTR_ with 2026-01-15 and 143000.
        ' String extras become further header notes and XElement extras are appended at the end,
        ' so one call can mix notes and invoice lines.
        Dim bss = kod.StartsWith("BSS"), o = If(bss, "_-FO_", "_-ISISTR_")
        Dim V = Function(ad As String, deger As String) New XElement(ad, deger)
        ' The first call builds the seller and the second the buyer. The tests expect a 10-digit
        ' buyer number to land in VKNO or TAX_ID and an 11-digit one in TCNO or TCKNO.
        Dim parti = Function(ad As String, no As String) E(o, "PARTY", E(o, "PARTYID", V("VALUE", no)), V("PARTYNAME", ad), V("CITYNAME", "İZMİR"),
                                                           V("COUNTRYNAME", "Türkiye"), V("PARTYTAXSCHEME", "(Konak)"), E(o, "CONTACT", V("TELEPHONE", "2321112233"), V("ELECTRONICMAIL", "a@b.tr")))
        ' Each record gets a KDV subtotal of 180.00 on 1000.00 and an OTV subtotal of 9.00 on
        ' 50.00; the second is what BSSAF reads as additional tax.
        Dim alt = Function(matrah As String, vergi As String, oran As String, tur As String) E(o, "TAXSUBTOTAL", V("TAXABLEAMOUNT", matrah), V("TAXAMOUNT", vergi),
                                                                                              V("PERCENT", oran), V("TAXCATEGORYCODE", tur), V("CALCULATIONSEQUENCENUMERIC", "2"))
        ' The DOCUMENTREFERENC of type B carries NO- plus the code, which the tests expect as the
        ' number of BSS invoices. The seven fixed notes always come before any extra note, and
        ' only BSS records get a bare INVOICELINE of quantity 1.
        Return New XElement("_-FO_-EF_UBL21TR12",
            E(o, "HEADER", V("ISSUEDATE", If(bss, "20260115", "2026-01-15")), V("ISSUETIME", If(bss, "14:30", "143000")), V("INVOICEID", "EF" & kod)),
            E(o, "REFERENCE", V("DOCUMENT_MODUL_CODE", kod), V("DOCUMENT_UNIQUE_KEY", "UK-" & kod)),
            parti("SATICI A.Ş.", "9999999999"), parti("Alıcı " & kod, numara),
            E(o, "TAXTOTAL", V("TAXAMOUNT", "180.00"), alt("1000.00", "180.00", "18", "KDV"), alt("50.00", "9.00", "18", "OTV")),
            E(o, "LEGALMONETARYTOT", V("PAYABLEAMOUNT", "1180.00"), V("ALLOWANCETOTALAMOUNT", "1000.00")),
            E(o, "ALLOWANCECHARGE", V("BASEAMOUNT", "1000.00")),
            E(o, "DOCUMENTREFERENC", V("DOCUMENTTYPECODE", "A"), V("DOCUMENTREFERENCEID", "R0")),
            E(o, "DOCUMENTREFERENC", V("DOCUMENTTYPECODE", "B"), V("DOCUMENTREFERENCEID", "NO-" & kod)),
            {"[VIN No] VF1ABCDEF1234567", "[Araç Bilgileri] CLIO 1.5", "[Arac Tutar] 1000.00", "[Fatura Tipi] Perakende", "[Sipariş No] S-100",
             "[İşçilik Toplamı] 400.00", "[Parça Toplamı] 600.00"}.Concat(ekler.OfType(Of String)).Select(Function(n) E(o, "HEADERNOTE", V("VALUE", n))),
            If(bss, E(o, "INVOICELINE", V("INVOICEDQUANTITY", "1")), Nothing),
            ekler.OfType(Of XElement))
    End Function

    ''' <summary>
    ''' Element names join prefix, -EF_ and name, so E("_-FO_", "PARTY") gives _-FO_-EF_PARTY.
    ''' </summary>
    Private Shared Function E(o As String, ad As String, ParamArray icerik() As Object) As XElement
        Return New XElement(o & "-EF_" & ad, icerik)
    End Function

    ''' <summary>
    ''' Each line has quantity 2 at 100.00 with tutar as line amount. Its own tax total says 20
    ''' percent, while the _-ISISTR_ line tax total says 18 percent and 36.00. The tests expect the
    ''' 18 and the 36.00, so a 200.00 line comes out at 236.00 net.
    ''' </summary>
    Private Shared Function Satir(onek As String, kod As String, tur As String, birim As String, tutar As String) As XElement
        Return New XElement(onek & "-EF_INVOICELINE", New XElement("NAME", kod), New XElement("BUYERSITEMIDENTIFICATION", tur),
            New XElement("SELLERSITEMIDENTIFICATION", kod & " tanımı"), New XElement("INVOICEDQUANTITY", "2"), New XElement("INVOICEDQUANTITYUNITCODE", birim),
            New XElement("PRICEAMOUNT", "100.00"), New XElement("LINEEXTENSIONAMOUNT", tutar),
            New XElement(onek & "-EF_TAXTOTAL", New XElement(onek & "-EF_TAXSUBTOTAL", New XElement("PERCENT", "20"))),
            New XElement("_-ISISTR_-EF_TAXTOTAL_LINE", New XElement("_-ISISTR_-EF_TAXSUBTOTAL_LINE", New XElement("PERCENT", "18"), New XElement("TAXAMOUNT", "36.00"))))
    End Function

    ''' <summary>An output path with no file there yet.</summary>
    Private Shared Function Cikti(ad As String) As String
        ' Any file left from an earlier run is removed, so the File.Exists checks after a
        ' cancelled save see only this run's output.
        Dim yol = Path.Combine(Klasorum, ad)
        File.Delete(yol)
        Return yol
    End Function

    ''' <summary>
    ''' The records are wrapped in a DRAVIRIO root and saved as a fresh export file.
    ''' </summary>
    Private Shared Function Disa(ad As String, ParamArray kayitlar() As XElement) As String
        Dim yol = Cikti(ad)
        Call New XElement("DRAVIRIO", kayitlar).Save(yol)
        Return yol
    End Function

    ''' <summary>Logo tables emptied, the settings of a user who saved DRAVIRIOAyarlar, and isisbssstok as it ships.</summary>
    Private Shared Sub Hazirla()
        ' Each screen test starts here, so nothing one test leaves in the LG_001_ tables, the
        ' settings file or the stock file reaches the next.
        Baglan()
        For Each t In {"CLCARD", "ITEMS", "SRVCARD"}
            LogoSql("DELETE FROM LG_001_" & t)
        Next
        File.Delete(DRAVIRIOAyarlar.FilePath.Replace("\", "/"))
        ' These are the values later assertions expect back: ISCILIK as the labour code of
        ' withholding invoices, 9 and 10 as deduction parts, IND1 to IND3 as discount codes, and
        ' FGH, FGP and FIF as the first codes of the FG invoices.
        For Each a In {"ISFGF=FGH", "ISFGP=FGP", "ISFIF=FIF", "ISCILIK_KODU=ISCILIK", "PARCA_KODU=PARCA", "TEVKIFAT_PAY=9", "TEVKIFAT_PAYDA=10", "BELGE_NO=1",
                       "ISCILIK_INDIRIMI=IND1", "PARCA_INDIRIMI=IND2", "KAMPANYA_INDIRIMI=IND3", "ADDTAX=OTV1"}
            DRAVIRIOAyarlar.Write(a.Split("="c)(0), a.Split("="c)(1))
        Next
        ' The stock file from the yeni folder overwrites the working copy named by
        ' StokAyarlar.DbName, dropping unit rows an earlier test added.
        File.Copy(Path.Combine(Klasor, "yeni", StokAyarlar.DbName), StokAyarlar.DbName, True)
    End Sub

    ''' <summary>
    ''' The screen is opened the way a user would open it, through the main form's navigation link
    ''' with that caption. It returns the single open form of type T; Single throws if the click
    ''' opened none or more than one.
    ''' </summary>
    Private Shared Function Ekran(Of T As Form)(baslik As String) As T
        degiskenler.lisansmodul = "00000010"
        Dim f = MyProject.Forms.anaform
        f.HepsiniGizle()
        f.Show()
        LinkTikla(f.NavBarControl1, baslik)
        Bekle()
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>
    ''' The grids are bound to DataTables; DirectCast throws on any other data source.
    ''' </summary>
    Private Shared Function Tablo(g As DevExpress.XtraGrid.GridControl) As DataTable
        Return DirectCast(g.DataSource, DataTable)
    End Function

    ''' <summary>The fore colour the view's style handlers give a row's first cell as it is drawn.</summary>
    Private Shared Function Renk(g As DevExpress.XtraGrid.GridControl, satir As Integer) As Color
        ' These are formatting arguments for column 0 of the given row with an empty style, which
        ' the view's handlers fill in.
        Dim a As New DataGridViewCellFormattingEventArgs(0, satir, Nothing, GetType(String), New DataGridViewCellStyle())
        ' OnCellFormatting is protected, so reflection calls it on the single DataGridView inside
        ' the grid control. That raises CellFormatting just as painting would, and the colour the
        ' handlers set can be read back.
        GetType(DataGridView).GetMethod("OnCellFormatting", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g.Controls.OfType(Of DataGridView).Single(), {a})
        Return a.CellStyle.ForeColor
    End Function


    ' ---- DRAVIRIOForm ----

    <Fact>
    Public Sub FaturaAktarimi_XmlAcEslesmeleriGosterirVeSecilenleriLogoXmlYazar()
        UI(Sub()
               Hazirla()
               ' Only the BSSAF buyer's tax number is on a card, with e-invoice accepted, so that
               ' invoice matches as VAR with code 120.01 and the ISSBK one does not.
               LogoSql("INSERT INTO LG_001_CLCARD (CODE, DEFINITION_, TAXNR, ACCEPTEINV) VALUES (@p0, @p1, @p2, 1)", "120.01", "ALICI BSSAF", "1234567890")
               ' PRC01 is the only known item, so the vehicle VIN and ISC01 are the codes listed
               ' as missing.
               LogoSql("INSERT INTO LG_001_ITEMS (CODE, NAME) VALUES (@p0, @p1)", "PRC01", "Parça")
               ' There are three records: a matched vehicle sale, an unmatched service invoice
               ' with two lines, and ISZZZ, a code the screen does not know.
               Dim dosya = Disa("fatura.xml", Kayit("BSSAF", "1234567890"),
                                Kayit("ISSBK", "11111111111", "[Fatura Matbu No] FM-1", Satir("_-ISISTR_", "ISC01", "İŞÇİLİK", "HUR", "200.00"), Satir("_-ISISTR_", "PRC01", "PARÇA", "C62", "200.00")),
                                Kayit("ISZZZ", "1234567890"))
               Dim f = Ekran(Of CsWinFormsBlackApp.DRAVIRIOForm)("Fatura Aktarımı")
               f.BarLargeButtonItem2.PerformClick()
               ' Saving with nothing opened must give exactly this one message, because Mesajlar
               ' is compared as a whole.
               Assert.Equal({"Açık XML bulunamadı!"}, Mesajlar)

               ' Each open or save click below is preceded by setting DosyaYolu to the file that
               ' click should use.
               DosyaYolu = dosya
               f.BarLargeButtonItem1.PerformClick()
               ' Two of the three records are read; ISZZZ is left out and listed in the
               ' unknown-types window instead.
               Assert.Contains("2 adet fatura okundu.", Mesajlar)
               Dim kodlar = Pencereler.Single(Function(p) p.Text = "LOGO'da Olmayan Kodlar")
               Dim eksik = Tablo(DirectCast(kodlar, DRAVIRIOBilinmeyenTurler).GridControl1).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToList()
               ' The order follows the records, with the BSSAF VIN first and then the ISSBK line.
               ' PRC01 is absent because it already has an item card.
               Assert.Equal({"VF1ABCDEF1234567", "ISC01"}, eksik)
               Dim bilinmeyen = DirectCast(Pencereler.Single(Function(p) p.Text = "Bilinmeyen Fatura Türleri"), DRAVIRIOBilinmeyenTurler)
               Assert.Equal("ISZZZ", Tablo(bilinmeyen.GridControl1).Rows.Cast(Of DataRow).Single()(0))

               Dim bas = Tablo(f.GridControl1)
               Dim bssaf = bas.Select("Modul = 'Araç Satış Faturası'").Single(), issbk = bas.Select("Modul = 'Servis Hasar Faturası'").Single()
               ' The 10-digit number lands in VKNO, the match fills ARP_CODE and EINVOICE, and a
               ' matched invoice starts selected.
               Assert.Equal({"VAR", "120.01", "1234567890", "1", "True"}, {bssaf("CariEslesme"), bssaf("ARP_CODE"), bssaf("VKNO"), bssaf("EINVOICE"), bssaf("SELECTED")}.Select(Function(v) CStr(v)))
               ' The 11-digit number lands in TCNO, and an unmatched invoice starts unselected
               ' with no account code.
               Assert.Equal({"YOK", "", "11111111111", "False"}, {issbk("CariEslesme"), issbk("ARP_CODE"), issbk("TCNO"), issbk("SELECTED")}.Select(Function(v) CStr(v)))
               ' Unmatched rows are drawn red and matched ones are not.
               Assert.Equal(Color.Red, Renk(f.GridControl1, bas.Rows.IndexOf(issbk)))
               Assert.NotEqual(Color.Red, Renk(f.GridControl1, bas.Rows.IndexOf(bssaf)))

               ' Focusing a header row fills the second grid with that invoice's lines.
               f.GridView1.FocusedRowHandle = bas.Rows.IndexOf(issbk)
               Dim satirlar = Tablo(f.GridControl2)
               Assert.Equal({"ISC01", "PRC01"}, satirlar.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("MASTER_CODE"))))
               Assert.Equal({False, True}, satirlar.Rows.Cast(Of DataRow)().Select(Function(r) CBool(r("EXIST_IN_LOGO"))))
               ' ISC01 has no item card, so its line is red while PRC01's line is not.
               Assert.Equal(Color.Red, Renk(f.GridControl2, 0))
               Assert.NotEqual(Color.Red, Renk(f.GridControl2, 1))
               ' Selecting an unmatched invoice through the view is refused, so the DataRow stays
               ' False.
               f.GridView1.SetRowCellValue(bas.Rows.IndexOf(issbk), "SELECTED", True)
               Assert.False(CBool(issbk("SELECTED")))

               Dim cikis = Cikti("logo_fatura.xml")
               DosyaYolu = cikis
               ' Only selected invoices are written, so the file holds the BSSAF invoice alone.
               f.BarLargeButtonItem2.PerformClick()
               Assert.Contains("XML kayıt edildi.", Mesajlar)
               Dim fat = XElement.Load(cikis)
               Assert.Equal("SALES_INVOICES", fat.Name.LocalName)
               Dim inv = fat.Elements("INVOICE").Single()
               ' The invoice is type 8, with the B reference used as both numbers. The date comes
               ' from 20260115, and the totals come from the tax total (180) and the payable
               ' amount (1180).
               Assert.Equal({"8", "NO-BSSAF", "NO-BSSAF", "15.01.2026", "120.01", "BSSAF", "180", "1180", "1"},
                            {"TYPE", "NUMBER", "DOC_NUMBER", "DATE", "ARP_CODE", "AUXIL_CODE", "TOTAL_VAT", "TOTAL_NET", "EINVOICE"}.Select(Function(n) inv.Element(n).Value))
               ' Hour and minute are packed into one number, so 14:30 gives 14 × 16777216 + 30 ×
               ' 65536 = 236847104.
               Assert.Equal(CStr(14 * 16777216 + 30 * 65536), inv.Element("TIME").Value)
               Dim tr = inv.Element("TRANSACTIONS").Elements("TRANSACTION").Single()
               ' There is one vehicle transaction of type 4, with the VIN as code and the Araç
               ' Bilgileri note as description; 1000 at 18 percent gives 1180.
               Assert.Equal({"4", "VF1ABCDEF1234567", "1", "1000", "ADET", "18", "1180", "CLIO 1.5"},
                            {"TYPE", "MASTER_CODE", "QUANTITY", "PRICE", "UNIT_CODE", "VAT_RATE", "TOTAL_NET", "DESCRIPTION"}.Select(Function(n) tr.Element(n).Value))
           End Sub)
    End Sub

    <Fact>
    Public Sub FaturaAktarimi_TevkifatliFaturaOnaySorarVePayPaydaYazar()
        UI(Sub()
               Hazirla()
               ' One card holds the 11-digit buyer number, so both records below match.
               LogoSql("INSERT INTO LG_001_CLCARD (CODE, TCKNO) VALUES (@p0, @p1)", "120.02", "11111111111")
               ' ISTKF carries a withholding note. ISFGF carries a withholding note reading 0 and
               ' a single line.
               Dim dosya = Disa("tevkifat.xml", Kayit("ISTKF", "11111111111", "[KDV Tevkifatı] 5/10 var"), Kayit("ISFGF", "11111111111", "[KDV Tevkifatı] 0", Satir("_-ISISTR_", "X", "İŞÇİLİK", "HUR", "1")))
               Dim f = Ekran(Of CsWinFormsBlackApp.DRAVIRIOForm)("Fatura Aktarımı")
               DosyaYolu = dosya
               f.BarLargeButtonItem1.PerformClick()
               Dim bas = Tablo(f.GridControl1)
               ' Only the warranty invoice is flagged for withholding.
               Assert.Equal({True, False}, {"Servis Garanti Faturası", "FG Faturası"}.Select(Function(m) CBool(bas.Select($"Modul = '{m}'").Single()("TEVKIFAT"))))
               Dim cikis = Cikti("tevkifat_logo.xml")
               ' Answering No to the withholding question writes no file at all.
               Cevap = DialogResult.No
               DosyaYolu = cikis
               f.BarLargeButtonItem2.PerformClick()
               Assert.Contains(Mesajlar, Function(m) m.Contains("Tevkifat Uygulanmış"))
               Assert.False(File.Exists(cikis))
               ' Answering Yes writes both invoices.
               Cevap = DialogResult.Yes
               f.BarLargeButtonItem2.PerformClick()
               Dim faturalar = XElement.Load(cikis).Elements("INVOICE").ToList()
               Assert.Equal(2, faturalar.Count)
               ' The withholding invoice is found by its first transaction code, ISCILIK, the
               ' labour code Hazirla wrote to the settings.
               Dim tevkifatli = faturalar.Single(Function(x) x.Element("TRANSACTIONS").Elements().First().Element("MASTER_CODE").Value = "ISCILIK")
               ' Every transaction carries the deduction parts 9 and 10 from TEVKIFAT_PAY and
               ' TEVKIFAT_PAYDA, not the 5/10 written in the note.
               Assert.All(tevkifatli.Descendants("TRANSACTION"), Sub(t) Assert.Equal({"9", "10"}, {t.Element("DEDUCTION_PART1").Value, t.Element("DEDUCTION_PART2").Value}))
               Assert.Empty(faturalar.Except({tevkifatli}).Single().Descendants("DEDUCTION_PART1"))
           End Sub)
    End Sub

    ''' <summary>Each converter, reached by its module code through SOLRETORXmlReader as DRAVIRIOForm joins them.</summary>
    <Theory>
    <InlineData("BSSAF", "Araç Satış Faturası", "NO-BSSAF", "VF1ABCDEF1234567", 1)>
    <InlineData("BSSGD", "Satış Geri Dönüş Faturası", "NO-BSSGD", "1234567", 1)>
    <InlineData("BSSHF", "Satış Hizmet Faturası", "NO-BSSHF", "1234567", 1)>
    <InlineData("ISFGF", "FG Faturası", "S-100", "FGH", 1)>
    <InlineData("ISFGP", "FG Prim Faturası", "S-100", "FGP", 1)>
    <InlineData("ISFIF", "Filo İndirim Faturası", "S-100", "FIF", 1)>
    <InlineData("ISKTF", "Servis Kampanya Faturası", "S-100", "ISC01", 2)>
    <InlineData("ISSBK", "Servis Hasar Faturası", "S-100", "ISC01", 2)>
    <InlineData("ISYPF", "Yedek Parça Faturası", "UK-ISYPF", "ISC01", 2)>
    <InlineData("ISTKF", "Servis Garanti Faturası", "S-100", "ISCILIK", 2)>
    Public Sub DonusturucuKoduylaBulunurVeKaydiEsler(kod As String, modul As String, numara As String, ilkKod As String, satirSayisi As Integer)
        UI(Sub()
               Hazirla()
               Dim o = If(kod.StartsWith("BSS"), "_-FO_", "_-ISISTR_")
               ' The export holds one record with two lines under the prefix its code family uses.
               ' The reader is used directly, without the screen.
               Dim okuyucu As New SOLRETORXmlReader(Disa(kod & ".xml", Kayit(kod, "1234567890", Satir(o, "ISC01", "İŞÇİLİK", "HUR", "200.00"), Satir(o, "PRC01", "PARÇA", "C62", "200.00"))))
               Dim r = okuyucu.GetHeaderDataTable().Rows(0)
               ' Hazirla emptied CLCARD, so every record is YOK. The expected number is the B
               ' reference for BSS codes, the Sipariş No note for most IS codes and the unique key
               ' for ISYPF.
               Assert.Equal({modul, numara, "15.01.2026", "YOK", "1234567890"}, {r("Modul"), r("NUMBER"), CDate(r("DATE")).ToString("dd.MM.yyyy"), r("CariEslesme"), r("VKNO")}.Select(Function(v) CStr(v)))
               Dim satirlar = okuyucu.GetLinesDataTable(0)
               ' Discount lines are left out of the count.
               Assert.Equal(satirSayisi, satirlar.Select("TYPE_NAME <> 'İndirim'").Length)
               ' FG codes start with their code from the settings (FGH, FGP, FIF) and ISTKF starts
               ' with ISCILIK. The other IS codes start with the first line's ISC01, and BSS codes
               ' start with a vehicle or item code.
               Assert.Equal(ilkKod, satirlar.Rows(0)("MASTER_CODE"))
               Assert.True(CDbl(r("TOTAL_NET")) > 0 AndAlso CDbl(satirlar.Rows(0)("TOTAL_NET")) > 0)
           End Sub)
    End Sub

    <Fact>
    Public Sub ISSBK_IndirimleriSiraylaOranlarVeUzunSigortaNotunuDortParcayaBoler()
        UI(Sub()
               Hazirla()
               ' The note holds four 50-character runs plus a tail. Only the four runs are kept,
               ' one per notes field, and the tail is dropped.
               Dim sigorta = New String("a"c, 50) & New String("b"c, 50) & New String("c"c, 50) & New String("d"c, 50) & "fazlası"
               Dim inv = ISSBK.Convert(Kayit("ISSBK", "1", "[İşçilik İndirimi] 100.00", "[Parça İndirimi] 90.00", "[Kampanya İndirimi] 81.00", "[Sigorta Bilgileri] " & sigorta))
               Assert.Equal({New String("a"c, 50), New String("b"c, 50), New String("c"c, 50), New String("d"c, 50)}, {inv.NOTES1, inv.NOTES2, inv.NOTES3, inv.NOTES4})
               Dim ind = inv.TRANSACTIONS.Where(Function(t) t.TYPE = 2).ToList()
               Assert.Equal({"IND1", "IND2", "IND3"}, ind.Select(Function(t) t.MASTER_CODE))
               ' Each discount is a rate on what is left after the ones before it: 100 of 1000, 90
               ' of 900 and 81 of 810 are each 10 percent.
               Assert.Equal({10.0, 10.0, 10.0}, ind.Select(Function(t) Math.Round(t.DISCOUNT_RATE, 6)))
               ' The total is 100 + 90 + 81 = 271.
               Assert.Equal(271.0, inv.TOTAL_DISCOUNTS)
               Dim kisa = ISSBK.Convert(Kayit("ISSBK", "1", "[Sigorta Bilgileri] kısa not"))
               ' A short note fills NOTES1 alone and leaves the other three Nothing.
               Assert.Equal({"kısa not", Nothing, Nothing, Nothing}, {kisa.NOTES1, kisa.NOTES2, kisa.NOTES3, kisa.NOTES4})
           End Sub)
    End Sub

    <Fact>
    Public Sub Donusturuculer_SatirTutariVeOTVOraniDogruAlandanOkunurOTVsizAracDonusur()
        ' PRICE is the line amount of 200.00, not the unit price of 100.00. VAT is the 36.00 from
        ' the line's _-ISISTR_ subtotal rather than 20 percent, giving 236 net.
        Dim kampanya = ISKTF.Convert(Kayit("ISKTF", "1", Satir("_-ISISTR_", "ISC01", "İŞÇİLİK", "HUR", "200.00"))).TRANSACTIONS.Single()
        Assert.Equal({200.0, 36.0, 236.0}, {kampanya.PRICE, kampanya.VAT_AMOUNT, kampanya.TOTAL_NET})
        Dim arac = Kayit("BSSAF", "1")
        Dim otvli = BSSAF.Convert(arac).TRANSACTIONS.Single()
        ' The additional tax comes from the OTV subtotal: 18 percent and 9.00.
        Assert.Equal({18.0, 9.0}, {otvli.ADD_TAX_RATE, otvli.ADD_TAX_AMOUNT})
        ' With the OTV subtotal removed the vehicle still converts, with an additional tax rate of
        ' 0.
        arac.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL").Last().Remove()
        Assert.Equal(0.0, BSSAF.Convert(arac).TRANSACTIONS.Single().ADD_TAX_RATE)
    End Sub

    ' ---- DRAVIRIOCari ----

    <Fact>
    Public Sub CariAktarim_LogodaOlmayanlariListelerNumaraDuzenlenirVeArApsYazar()
        UI(Sub()
               Hazirla()
               ' The BSSAF buyer already has a card, so only the other two buyers reach the grid.
               LogoSql("INSERT INTO LG_001_CLCARD (CODE, TCKNO) VALUES (@p0, @p1)", "120.03", "33333333333")
               Dim dosya = Disa("cari.xml", Kayit("BSSAF", "33333333333"), Kayit("ISSBK", "44444444444", "[Fatura Adresi] Alsancak İzmir"), Kayit("BSSHF", "5555555555"))
               Dim f = Ekran(Of DRAVIRIOCari)("Cari Aktarım")
               DosyaYolu = dosya
               f.BarLargeButtonItem1.PerformClick()
               Dim t = Tablo(f.GridControl1)
               ' An 11-digit number goes to TCKNO and a 10-digit one to TAX_ID, and the other
               ' field stays empty.
               Assert.Equal({"44444444444|", "|5555555555"}, t.Rows.Cast(Of DataRow)().Select(Function(r) r("TCKNO").ToString() & "|" & r("TAX_ID").ToString()))
               ' The title is the buyer name in upper case, so Alıcı becomes ALICI. The address
               ' keeps the space that follows the note's bracket.
               Assert.Equal({"ALICI ISSBK", " Alsancak İzmir"}, {t.Rows(0)("TITLE"), t.Rows(0)("ADDRESS1")})
               ' Filling one identity field empties the other, in either direction.
               f.GridView1.SetRowCellValue(1, "TCKNO", "66666666666")
               Assert.Equal("", t.Rows(1)("TAX_ID"))
               f.GridView1.SetRowCellValue(0, "TAX_ID", "7777777777")
               Assert.Equal("", t.Rows(0)("TCKNO"))
               Dim cikis = Cikti("cari_logo.xml")
               DosyaYolu = cikis
               f.BarLargeButtonItem2.PerformClick()
               Assert.Contains("Kayıt işlemi tamamlandı.", Mesajlar)
               ' Only the filled identity field is written, and the card that has a TCKNO is
               ' marked PERSCOMPANY 1.
               Dim kartlar = XElement.Load(cikis).Elements("AR_AP").ToList()
               Assert.Equal("7777777777", kartlar(0).Element("TAX_ID").Value)
               Assert.Null(kartlar(0).Element("TCKNO"))
               Assert.Equal({"66666666666", "1", "ALICI BSSHF", "3"}, {"TCKNO", "PERSCOMPANY", "TITLE", "ACCOUNT_TYPE"}.Select(Function(n) kartlar(1).Element(n).Value))
               Assert.Null(kartlar(1).Element("TAX_ID"))
           End Sub)
    End Sub

    ' ---- DRAVIRIOHizmetMalzeme, StokAyarlar, DRAVIRIOAyarlar ----

    <Fact>
    Public Sub HizmetMalzeme_LogodaOlmayanKodlarBirimleriyleListelenirVeOzelKodlaYazilir()
        UI(Sub()
               Hazirla()
               ' These map units HUR to SAAT and C62 to ADET in the stock file that Hazirla
               ' copied.
               Using c As New System.Data.SQLite.SQLiteConnection(StokAyarlar.ConnectionString)
                   c.Open()
                   Call New System.Data.SQLite.SQLiteCommand("INSERT INTO UnitHizmet (ISISBSS, LOGO, INFO) VALUES ('HUR', 'SAAT', 'Saat'); INSERT INTO UnitMalzeme (ISISBSS, LOGO, INFO) VALUES ('C62', 'ADET', 'Adet')", c).ExecuteNonQuery()
               End Using
               ' PRC02 is already an item, so it is left out of the list.
               LogoSql("INSERT INTO LG_001_ITEMS (CODE) VALUES (@p0)", "PRC02")
               Dim dosya = Disa("kart.xml", Kayit("ISSMK", "1", Satir("_-ISISTR_", "ISC01", "İŞÇİLİK", "HUR", "1"), Satir("_-ISISTR_", "PRC01", "PARÇA", "C62", "1"),
                                                  Satir("_-ISISTR_", "PRC02", "PARÇA", "C62", "1")))
               Dim f = Ekran(Of DRAVIRIOHizmetMalzeme)("Hizmet/Malzeme Kartı Aktarımı")
               DosyaYolu = dosya
               f.BarLargeButtonItem1.PerformClick()
               Dim t = Tablo(f.GridControl1)
               ' One service and one material are listed, their units mapped through the stock
               ' file. VAT is 18 from the line's _-ISISTR_ subtotal, not its 20 percent.
               Assert.Equal({"Hizmet ISC01 SAAT Saat 18", "Malzeme PRC01 ADET Adet 18"},
                            t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", {"TYPE_NAME", "CODE", "UNIT_CODE", "UNIT", "KDV"}.Select(Function(c) r(c)))))

               Dim hizmet = Cikti("hizmet.xml")
               ' Without a special code the save asks first, and answering No writes nothing.
               Cevap = DialogResult.No
               f.BarLargeButtonItem2.PerformClick()
               Assert.Contains("Özel Kod tanımlamadınız. Devem etmek istiyor musunuz?", Mesajlar)
               Assert.False(File.Exists(hizmet))
               ' OZ1 is then written as AUXIL_CODE on the service and material cards.
               Cevap = DialogResult.OK
               f.BarEditItem1.EditValue = "OZ1"
               DosyaYolu = hizmet
               f.BarLargeButtonItem2.PerformClick()
               Dim s = XElement.Load(hizmet).Elements("SERVICE").Single()
               Assert.Equal({"ISC01", "SAAT", "OZ1", "18"}, {"CODE", "UNITSET_CODE", "AUXIL_CODE", "VAT_PERC"}.Select(Function(n) s.Element(n).Value))
               Dim malzeme = Cikti("malzeme.xml")
               DosyaYolu = malzeme
               f.BarLargeButtonItem3.PerformClick()
               Dim m = XElement.Load(malzeme).Elements("ITEM").Single()
               ' Material cards are type 1, named by the seller's item identification, and have an
               ' empty additional tax code.
               Assert.Equal({"1", "PRC01", "PRC01 tanımı", "ADET", "OZ1", "18", ""},
                            {"CARD_TYPE", "CODE", "NAME", "UNITSET_CODE", "AUXIL_CODE", "VAT", "ADD_TAX_CODE"}.Select(Function(n) m.Element(n).Value))

               ' A line without a buyer identification is listed by its vehicle VIN, named by the line.
               DosyaYolu = Disa("vin.xml", Kayit("ISSMK", "1", New XElement("_-ISISTR_-EF_INVOICELINE", New XElement("NAME", "CLIO 1.5"),
                                New XElement("NOTE", New XElement("VALUE", "[Araç Vin No] VIN123")), New XElement("INVOICEDQUANTITYUNITCODE", "C62"))))
               ' A second open replaces the list with the new file's lines, and the code keeps the
               ' note's bracketed tag.
               f.BarLargeButtonItem1.PerformClick()
               Assert.Equal({"Malzeme [Araç Vin No] VIN123 CLIO 1.5 ADET"},
                            Tablo(f.GridControl1).Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", {"TYPE_NAME", "CODE", "CODE_NAME", "UNIT_CODE"}.Select(Function(c) r(c)))))
           End Sub)
    End Sub

    <Fact>
    Public Sub StokAyarlar_BirimSatirlariVeBoslukSayisiKaydedilipOkunur()
        UI(Sub()
               Hazirla()
               Dim f As New StokAyarlar
               f.Show()
               Bekle()
               ' The shipped file opens as it is, without the damaged-file warning.
               Assert.DoesNotContain(Mesajlar, Function(m) m.StartsWith("Bilgiler okunamadı"))
               Dim dgv = f.hizmetler.Controls.OfType(Of DataGridView).Single()
               ' This types into a cell the way a user does: set the current cell, begin edit,
               ' mark it dirty, commit. That way the grid's edit events run. Columns are found by
               ' data property name, not by position.
               Dim yaz = Sub(satir As Integer, kolon As String, deger As String)
                             dgv.CurrentCell = dgv(dgv.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = kolon).Index, satir)
                             dgv.BeginEdit(True)
                             dgv.EditingControl.Text = deger
                             dgv.NotifyCurrentCellDirty(True)
                             dgv.EndEdit()
                         End Sub
               ' Typing into the new-row slot adds the first unit row.
               yaz(dgv.NewRowIndex, "ISISBSS", "HUR")
               f.GridView1.UpdateCurrentRow()
               Bekle()
               Assert.Equal({"HUR"}, Tablo(f.hizmetler).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ISISBSS"))))
               ' Closing and opening a new form shows that the row was stored, not just held in
               ' memory.
               f.Close()
               f = New StokAyarlar
               f.Show()
               Bekle()
               dgv = f.hizmetler.Controls.OfType(Of DataGridView).Single()
               yaz(0, "LOGO", "SAAT")
               f.GridView1.UpdateCurrentRow()
               ' The value 3 is read back through BoslukTemizleAdet after the form closes.
               f.NumericUpDown1.Value = 3
               f.Close()
               ' This form is shown without Bekle and read straight away.
               Dim g As New StokAyarlar
               g.Show()
               Assert.Equal({"HUR|SAAT"}, Tablo(g.hizmetler).Rows.Cast(Of DataRow)().Select(Function(r) r("ISISBSS") & "|" & r("LOGO")))
               Assert.True(g.CheckEdit1.Checked)
               Assert.Equal(3, StokAyarlar.BoslukTemizleAdet())
               Cevap = DialogResult.Yes
               ' OnClick is protected, so reflection raises the click. With the warning answered
               ' Yes, BoslukTemizle reads False afterwards.
               GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g.CheckEdit1, {EventArgs.Empty})
               Assert.Contains(Mesajlar, Function(m) m.StartsWith("Bu işlem daha önceki aktarımlarınızı etkileyebilir."))
               Assert.False(StokAyarlar.BoslukTemizle())
           End Sub)
    End Sub

    <Fact>
    Public Sub DRAVIRIOAyarlar_KaydedilipOkunurSayiOlmayanTevkifatReddedilir()
        UI(Sub()
               Hazirla()
               Dim f As New DRAVIRIOAyarlar
               f.Show()
               Bekle()
               ' The form shows what Hazirla wrote: FGH, 9, 10, and BELGE_NO=1 as checked.
               Assert.Equal({"FGH", "9", "10", "True"}, {f.TextEdit3.Text, f.TextEdit10.Text, f.TextEdit11.Text, CStr(f.cbBelgeNo.Checked)})
               f.TextEdit1.Text = "ISC-YENI"
               f.TextEdit10.Text = "x"
               ' A non-number in a withholding field rejects the whole save, so the labour code
               ' typed just before is not stored either.
               f.SimpleButton1.PerformClick()
               Assert.Contains("Tevkifat oranlarını sayı olarak girmelisiniz!", Mesajlar)
               Assert.Equal("ISCILIK", DRAVIRIOAyarlar.Read(DRAVIRIOAyarlar.IscilikKodu))
               f.TextEdit10.Text = "4"
               f.cbBelgeNo.Checked = False
               ' With valid numbers every field is stored, the unchecked box included, and a new
               ' form shows them.
               f.SimpleButton1.PerformClick()
               Assert.Contains("Kodlar kaydedildi.", Mesajlar)
               f.Close()
               Dim g As New DRAVIRIOAyarlar
               g.Show()
               Assert.Equal({"ISC-YENI", "4", "False"}, {g.TextEdit1.Text, g.TextEdit10.Text, CStr(g.cbBelgeNo.Checked)})
           End Sub)
    End Sub

    ' ---- the library's managers and List2DataTable, through the card transfer screen ----

    <Fact>
    Public Sub MalzemeKartAktarimi_LogodaOlmayaniListelerSecileniEklerLogicalRefVerir()
        UI(Sub()
               Hazirla()
               ' M-ESKI is already an item, so only M-YENI is offered.
               LogoSql("INSERT INTO LG_001_ITEMS (CODE, NAME) VALUES (@p0, @p1)", "M-ESKI", "Eski")
               Dim kartlar As New List(Of SOLRETOR.LOGO.Models.XXX_ITEMS) From {
                   New SOLRETOR.LOGO.Models.XXX_ITEMS With {.CODE = "M-ESKI", .NAME = "Eski"},
                   New SOLRETOR.LOGO.Models.XXX_ITEMS With {.CODE = "M-YENI", .NAME = "Yeni", .CARDTYPE = 1, .VAT = 20, .UNITSETREF = 5}}
               Dim f As New FormAktarimITEMS(kartlar)
               f.Show()
               Dim t = Tablo(f.GridControl1)
               ' The table's columns are exactly the model's property names; both lists are
               ' sorted, so column order does not matter.
               Assert.Equal(GetType(SOLRETOR.LOGO.Models.XXX_ITEMS).GetProperties().Select(Function(p) p.Name).OrderBy(Function(n) n), t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).OrderBy(Function(n) n))
               Assert.Equal({"M-YENI"}, t.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("CODE"))))
               f.GridView1.SetRowCellValue(0, "Selected", True)
               Cevap = DialogResult.Yes
               ' Answering Yes confirms the transfer, which inserts the selected card and sets
               ' LOGICALREF on the model object in kartlar.
               f.btnSqleAktar.PerformClick()
               Assert.True(kartlar(1).LOGICALREF > 0)
               ' Reading back through a manager on the shared connection shows the stored row with
               ' that LOGICALREF, UNITSETREF 5 and VAT 20.
               Dim m As New SOLRETOR.LOGO.Managers.XXX_ITEMSManager(SOLRETOR.Core.Genel.Sql)
               m.Read()
               Dim yeni = m.List.Single(Function(x) x.CODE = "M-YENI")
               Assert.Equal({kartlar(1).LOGICALREF, 5}, {yeni.LOGICALREF, yeni.UNITSETREF})
               Assert.Equal(20.0, yeni.VAT)
               ' After the transfer the list is empty, because M-YENI is now an item.
               Assert.Empty(Tablo(f.GridControl1).Rows)
           End Sub)
    End Sub
End Class
