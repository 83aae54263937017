Imports System.Xml.Linq
Imports JALLEREN.My

''' <summary>KOOPERATİF BİRLİĞİ: producer receipts from the sutTesvik sheet (PELRELIXMustahsilMakbuzu, XLSReader, OBVAVOAyarlar).</summary>
Public Class KooperatifTestleri

    ''' <summary>
    ''' Opens the screen as a user would: connect, license only this module, reset anaform's groups
    ''' and click the nav link. Single fails unless exactly one such form opened.
    ''' </summary>
    Private Shared Function EkraniAc() As PELRELIXMustahsilMakbuzu
        Baglan()
        degiskenler.lisansmodul = "00000001"
        Dim f = MyProject.Forms.anaform
        f.HepsiniGizle()
        f.Show()
        Bekle()
        LinkTikla(f.NavBarControl1, "Müstahsil Makbuzu Aktarım")
        Bekle()
        Return Application.OpenForms.OfType(Of PELRELIXMustahsilMakbuzu)().Single()
    End Function

    ''' <summary>A workbook kept with the tests (Veri\), beside the runner.</summary>
    Private Shared Function Kitap(ad As String) As String
        ' Resolves under Klasor, so the Veri folder must sit beside the runner.
        Return Path.Combine(Klasor, "Veri", ad)
    End Function

    Private Shared Sub CarileriKur()
        ' The table is emptied so that only the two seeded accounts can match. Each carries the
        ' name and TC number of one sheet row, and one row in between has none.
        LogoSql("DELETE FROM LG_001_CLCARD")
        LogoSql("INSERT INTO LG_001_CLCARD (CARDTYPE, CODE, DEFINITION_, TCKNO) VALUES (3, @p0, @p1, @p2)", "320.KB.001", "AYŞE KAYA", "11111111110")
        LogoSql("INSERT INTO LG_001_CLCARD (CARDTYPE, CODE, DEFINITION_, TCKNO) VALUES (3, @p0, @p1, @p2)", "320.KB.002", "ALİ DEMİR", "22222222220")
    End Sub

    <Fact>
    Public Sub ExcelAcUreticileriCariyleListelerXmlKaydeder()
        CarileriKur()
        Dim xml = Path.Combine(Path.GetTempPath(), "mustahsil_" & Guid.NewGuid().ToString("N") & ".xml")
        UI(Sub()
               Dim f = EkraniAc()
               Assert.Equal("  MÜSTAHSİL MAKBUZU AKTARIMI  ", f.Text)
               ' DosyaYolu answers the open-file dialog that BarLargeButtonItem1 shows.
               DosyaYolu = Kitap("sutTesvik.xls")
               f.BarLargeButtonItem1.PerformClick()
               ' The unmatched row is reported once, before listing, as a count.
               Assert.Equal({"1 adet Cari Kodu olmayan satır bulunmaktadır." & Environment.NewLine & "Bu satırlar aktarılamayacaktır."}, Mesajlar)
               Dim g = f.GridView1
               ' Rows keep the sheet's order, and the unmatched row has an empty ARP_CODE.
               Assert.Equal({"AYŞE KAYA|320.KB.001", "VELİ ŞEN|", "ALİ DEMİR|320.KB.002"}, Enumerable.Range(0, g.DataRowCount).Select(Function(i) g.GetRowCellValue(i, "AdSoyad") & "|" & g.GetRowCellValue(i, "ARP_CODE")))

               ' A workbook without the sutTesvik sheet: the screen's message, and the list stays.
               Mesajlar.Clear()
               DosyaYolu = Kitap("Sayfa1.xls")
               f.BarLargeButtonItem1.PerformClick()
               Assert.Contains("sutTesvik", Assert.Single(Mesajlar))
               ' A failed load leaves the three rows from the first workbook in place.
               Assert.Equal(3, g.DataRowCount)

               Mesajlar.Clear()
               ' The same field answers the save dialog that BarLargeButtonItem3 shows.
               DosyaYolu = xml
               f.BarLargeButtonItem3.PerformClick()
               Assert.Equal({"Dosya kaydedildi."}, Mesajlar)
           End Sub)
        ' The unmatched row never gets ticked, so only the two matched rows become INVOICE
        ' elements.
        Assert.Equal({"320.KB.001", "320.KB.002"}, XDocument.Load(xml).Root.Elements("INVOICE").Select(Function(e) e.Element("ARP_CODE").Value))
    End Sub

    <Fact>
    Public Sub SatirlarCariyleEslesirIsaretlenenlerXmlOlur()
        CarileriKur()
        Dim xml = Path.Combine(Path.GetTempPath(), "mustahsil_" & Guid.NewGuid().ToString("N") & ".xml")
        UI(Sub()
               Dim f = EkraniAc()
               Diyalogda(Of OBVAVOAyarlar)(Sub(a)
                                               ' The values are typed as tr-TR text with decimal
                                               ' commas. The XML later holds them with a dot, so
                                               ' "0,5" becomes 0.5.
                                               a.tbMASTER_CODE.Text = "SUT-001" : a.tbSTOPAJ.Text = "2" : a.tbSSDF.Text = "0,5"
                                               a.tbBAGKUR.Text = "1" : a.tbBORSA.Text = "0,2" : a.tbKOMISYON.Text = "1,5" : a.tbKOMKDV.Text = "20"
                                               a.tbEK1.Text = "0,1" : a.tbEK2.Text = "0" : a.tbEK3.Text = "" : a.tbEK4.Text = "" : a.tbEK5.Text = "3"
                                               a.tbUNITSET.Text = "LT"
                                               a.btnKaydet.PerformClick()
                                           End Sub)
               ' BarLargeButtonItem2 shows the settings dialog. The handler above fills and saves
               ' it before Diyalogda closes it.
               f.BarLargeButtonItem2.PerformClick()
               Assert.Equal({"Ayarlar kaydedildi."}, Mesajlar)
               ' The saved setting keeps the text as typed, comma included.
               Assert.Equal("0,5", OBVAVOSettings.SSDF)
               Mesajlar.Clear()

               DosyaYolu = Kitap("sutTesvik.xls")
               f.BarLargeButtonItem1.PerformClick()
               ' Cleared so the tick checks below see only their own messages.
               Mesajlar.Clear()
               Dim g = f.GridView1
               Assert.Equal(3, g.DataRowCount)
               ' Row 0 read column by column, with quantity and price shown in tr-TR form (1250,5
               ' and 10,4).
               Assert.Equal("1|AYŞE KAYA|11111111110|ÖRNEK KOOP.|MERKEZ|12|1250,5|10,4|12000|1200|0|AYŞE KAYA",
                            String.Join("|", {"Sira", "AdSoyad", "TCNo", "Firma", "ToplamaMerkezi", "KuruMadde", "Miktar", "BirimFiyat", "BrutTutar", "YemKesin", "DigerKesin", "ARP_DEF"}.Select(Function(n) g.GetRowCellValue(0, n))))
               ' Matched rows start ticked and the unmatched row does not.
               Assert.Equal({True, False, True}, Enumerable.Range(0, 3).Select(Function(i) CBool(g.GetRowCellValue(i, "Aktar"))))

               ' An unmatched row cannot be ticked; a matched one can be left out.
               g.SetRowCellValue(1, "Aktar", True)
               ' Ticking a row with no account is refused with this message, and the cell goes
               ' back to False.
               Assert.Equal({"Bu satırda Cari Kod olmadığı için aktarım yapılamaz."}, Mesajlar)
               Assert.False(CBool(g.GetRowCellValue(1, "Aktar")))
               ' Clicking BarButtonItem1 still leaves the unmatched row unticked.
               f.BarButtonItem1.PerformClick()
               Assert.False(CBool(g.GetRowCellValue(1, "Aktar")))
               ' Unticking row 2 leaves only row 0 for the export, so the XML must hold a single
               ' invoice.
               g.SetRowCellValue(2, "Aktar", False)

               ' This date and time feed DATE, DOC_DATE and TIME. TIME is 236850944, the same
               ' value saathesaplama gives for "14:30:15".
               f.BarEditItem2.EditValue = New Date(2026, 3, 5, 14, 30, 15)
               DosyaYolu = xml
               Mesajlar.Clear()
               f.BarLargeButtonItem3.PerformClick()
               Assert.Equal({"Dosya kaydedildi."}, Mesajlar)
               ' Reopening the dialog shows the saved values, so they outlast the dialog.
               Diyalogda(Of OBVAVOAyarlar)(Sub(a) Assert.Equal("SUT-001|0,5|1,5|3|LT", String.Join("|", a.tbMASTER_CODE.Text, a.tbSSDF.Text, a.tbKOMISYON.Text, a.tbEK5.Text, a.tbUNITSET.Text)))
               f.BarLargeButtonItem2.PerformClick()
           End Sub)
        Dim faturalar = XDocument.Load(xml).Root.Elements("INVOICE").ToList()
        Dim fa = Assert.Single(faturalar)
        Assert.Equal("26|05.03.2026|05.03.2026|320.KB.001|236850944", String.Join("|", {"TYPE", "DATE", "DOC_DATE", "ARP_CODE", "TIME"}.Select(Function(n) fa.Element(n).Value)))
        Dim s = fa.Element("TRANSACTIONS").Element("TRANSACTION")
        ' QUANTITY and PRICE use a dot whatever the culture, and UNIT_CODE comes from tbUNITSET.
        Assert.Equal("0|SUT-001|1250.5|10.4|LT", String.Join("|", {"TYPE", "MASTER_CODE", "QUANTITY", "PRICE", "UNIT_CODE"}.Select(Function(n) s.Element(n).Value)))
        ' Every rate comes from the settings dialog and is written with a dot: "0,5" gives 0.5 and
        ' "1,5" gives 1.5.
        Assert.Equal("2|0.5|1|0.2|1.5|20|0.1|0|10|0|3", String.Join("|", {"STOPAJ_RATE", "SSDF_RATE", "BAGKUR_RATE", "BORSA_RATE", "KOMISYON_RATE", "KOMKDV_RATE", "EK1_PER", "EK2_PER", "EK3_PER", "EK4_PER", "EK5_PER"}.Select(Function(n) fa.Element(n).Value)))
    End Sub

End Class
