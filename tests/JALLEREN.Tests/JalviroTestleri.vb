Imports System.Xml
Imports JALLEREN.My

''' <summary>
''' Voyage (JalviRo) invoices and cash vouchers, SDR (RalviLor) invoices and digitalfatura: each read
''' from an export the test writes, checked against Logo rows seeded here, and written as Logo XML.
''' </summary>
Public Class JalviroTestleri
    ''' <summary>
    ''' Folder under the temp path that holds every export the tests write and every output file
    ''' they ask for; all tests in this class share it.
    ''' </summary>
    Private Shared ReadOnly Kok As String = Path.Combine(Path.GetTempPath(), "jalviro_test")

    ''' <summary>
    ''' Creates Kok if needed, overwrites the file and returns its full path, which callers pass to
    ''' Tikla as the file-dialog answer.
    ''' </summary>
    Private Shared Function Yaz(ad As String, metin As String) As String
        Directory.CreateDirectory(Kok)
        Dim p = Path.Combine(Kok, ad)
        File.WriteAllText(p, metin)
        Return p
    End Function

    ''' <summary>Logo: C001 (e-invoice, profile 2), C002 (none), item M1 in unit set 05 (ADET), invoice F001 already in, warehouse 3 of division 0.</summary>
    Private Shared Sub LogoHazirla()
        ' Emptying every table first makes each test start from the same rows whatever an earlier
        ' test inserted; LG_SLSMAN is cleared too, so a salesman exists only where a test adds
        ' one.
        For Each t In {"LG_001_CLCARD", "LG_001_ITEMS", "LG_001_UNITSETF", "LG_001_UNITSETL", "LG_001_01_INVOICE", "L_LDOCNUM", "L_CAPIDIV", "L_CAPIWHOUSE", "LG_SLSMAN"}
            LogoSql("DELETE FROM " & t)
        Next
        LogoSql("INSERT INTO LG_001_CLCARD (CARDTYPE,CODE,DEFINITION_,ACCEPTEINV,PROFILEID) VALUES (1,'C001','BIRINCI',1,2),(1,'C002','IKINCI',0,0)")
        LogoSql("INSERT INTO LG_001_UNITSETF (CODE,NAME) VALUES ('05','ADET SETI')")
        ' The unit line and the item take LOGICALREF from the one set row by INSERT ... SELECT, so
        ' the links hold whatever identity value the set was given.
        LogoSql("INSERT INTO LG_001_UNITSETL (UNITSETREF,LINENR,CODE,NAME) SELECT LOGICALREF,1,'ADET','ADET' FROM LG_001_UNITSETF")
        LogoSql("INSERT INTO LG_001_ITEMS (ACTIVE,CARDTYPE,CODE,NAME,NAME3,UNITSETREF) SELECT 0,1,'M1','MALZEME 1','',LOGICALREF FROM LG_001_UNITSETF")
        ' F001 as a type 8 invoice is what makes the F001 row of both exports count as already
        ' transferred (VAR 1).
        LogoSql("INSERT INTO LG_001_01_INVOICE (TRCODE,FICHENO) VALUES (8,@p0)", "F001")
        ' Division 0 and its warehouse 3 let a record that gives DEPOKODU 3 but no division find
        ' its warehouse.
        LogoSql("INSERT INTO L_CAPIDIV (FIRMNR,NR,NAME) VALUES (1,0,'MERKEZ')")
        LogoSql("INSERT INTO L_CAPIWHOUSE (FIRMNR,DIVISNR,NR,NAME) VALUES (1,0,3,'DEPO 3')")
    End Sub

    ''' <summary>The screen behind a nav link of anaform, opened as a user would with only that group licensed.</summary>
    Private Shared Function Ac(Of T As Form)(modul As String, baslik As String) As T
        ' The licence module is set before Show, as the groups anaform offers depend on it.
        degiskenler.lisansmodul = modul
        Dim a = MyProject.Forms.anaform
        a.HepsiniGizle()
        a.Show()
        Bekle()
        LinkTikla(a.NavBarControl1, baslik)
        Bekle()
        ' Single fails the test when the link opened no form of type T or more than one.
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>Clicks a bar button with the next file dialog answered by dosya, and lets the job run.</summary>
    Private Shared Sub Tikla(dugme As DevExpress.XtraBars.BarItem, Optional dosya As String = Nothing)
        ' DosyaYolu is set before the click so it is in place when the button asks for a file;
        ' Nothing is passed for buttons that open no file dialog.
        DosyaYolu = dosya
        dugme.PerformClick()
        Bekle(100)
    End Sub

    ''' <summary>Closes the next error form of this type, keeping what it listed.</summary>
    Private Shared Function HataFormu(Of T As Form)() As List(Of String)
        Dim metin As New List(Of String)
        ' The list is still empty on return and gets the memo text only when the error form
        ' appears, so callers read it after the click that loads data; Find with True searches
        ' nested controls, and First fails if no MemoEdit1 exists.
        Diyalogda(Of T)(Sub(h) metin.Add(h.Controls.Find("MemoEdit1", True).First().Text))
        Return metin
    End Function

    ''' <summary>
    ''' Reads one column for data rows 0 to DataRowCount-1 in the view's current order, so rows
    ''' hidden by the view's filter are left out, which is how the Bul results are checked.
    ''' </summary>
    Private Shared Function Sutun(g As DevExpress.XtraGrid.Views.Grid.GridView, alan1 As String) As String()
        Return Enumerable.Range(0, g.DataRowCount).Select(Function(i) CStr(g.GetRowCellValue(i, alan1))).ToArray()
    End Function

    ''' <summary>
    ''' Four vouchers: F001 for C001 is already in; F002 has unknown customer C999 and item X9 with
    ''' no unit; F003 is 3 × 100 = 300 with a 10 percent discount of 30 and warehouse 3; F004 is
    ''' cancelled and has no lines. The product and customer lists follow the closing FISLER tag.
    ''' </summary>
    Private Const JalviroDisa As String = "<?xml version=""1.0""?>" & vbLf &
        "<FISLER>" &
        "<FIS><FISTIPI>S</FISTIPI><FISNO>V1</FISNO><NO>F001</NO><IPTAL>0</IPTAL><TARIH>15.01.2026</TARIH><MUSKODU>C001</MUSKODU><MUSADI>A</MUSADI><TOPLAMBRUT>100</TOPLAMBRUT>" &
        "<KALEMLER><KALEM><URUNKODU>M1</URUNKODU><URUNADI>U</URUNADI><MIKTAR>2</MIKTAR><BIRIM>ADET</BIRIM><BIRIMFIYAT>50</BIRIMFIYAT><ORAN>0</ORAN><KDV>20</KDV><FIYAT>100</FIYAT></KALEM></KALEMLER></FIS>" &
        "<FIS><FISTIPI>S</FISTIPI><FISNO>V2</FISNO><NO>F002</NO><IPTAL>0</IPTAL><TARIH>16.01.2026</TARIH><MUSKODU>C999</MUSKODU><MUSADI>B</MUSADI><TOPLAMBRUT>10</TOPLAMBRUT>" &
        "<KALEMLER><KALEM><URUNKODU>X9</URUNKODU><URUNADI>Y</URUNADI><MIKTAR>1</MIKTAR><BIRIM></BIRIM><BIRIMFIYAT>10</BIRIMFIYAT><ORAN>0</ORAN><KDV>20</KDV><FIYAT>10</FIYAT></KALEM></KALEMLER></FIS>" &
        "<FIS><FISTIPI>S</FISTIPI><FISNO>V3</FISNO><NO>F003</NO><IPTAL>0</IPTAL><TARIH>17.01.2026</TARIH><MUSKODU>C002</MUSKODU><MUSADI>C</MUSADI><TOPLAMBRUT>300</TOPLAMBRUT><DEPOKODU>3</DEPOKODU>" &
        "<KALEMLER><KALEM><URUNKODU>M1</URUNKODU><URUNADI>U</URUNADI><MIKTAR>3</MIKTAR><BIRIM>ADET</BIRIM><BIRIMFIYAT>100</BIRIMFIYAT><ORAN>0</ORAN><KDV>20</KDV><FIYAT>300</FIYAT>" &
        "<ISKONTOLAR><ISKONTO><ORAN>10</ORAN><TUTAR>30</TUTAR></ISKONTO></ISKONTOLAR></KALEM></KALEMLER></FIS>" &
        "<FIS><FISTIPI>S</FISTIPI><FISNO>V4</FISNO><NO>F004</NO><IPTAL>1</IPTAL><TARIH>17.01.2026</TARIH><MUSKODU>C002</MUSKODU><KALEMLER></KALEMLER></FIS>" &
        "</FISLER>" & vbLf & "<URUNLER><URUN><KODU>M1</KODU><DEPOZITO>0</DEPOZITO></URUN></URUNLER>" & vbLf & "<MUSTERILER><MUSTERI><KODU>C001</KODU></MUSTERI></MUSTERILER>"

    <Fact>
    Public Sub JalviroFaturaOkunurAyarlaBulunurVeLogoXmlYazilir()
        UI(Sub()
               Baglan()
               LogoHazirla()
               ' The settings file sits in Klasor and is named from the firm prefix; after
               ' deleting it, only Ambflag is written, so [FatTur] is absent for the first load.
               Dim ayar = Path.Combine(Klasor, sqlservermodul.Rstfirma & "JalviRoFatSetting")
               File.Delete(ayar)
               degiskenler.WriteINI("FatSetting", "Ambflag", "1", ayar)
               Dim f = Ac(Of jalvirofatura)("00001000", "Fatura Aktarım")
               ' Armed before the load so the error form it raises is closed and its text kept in
               ' hatalar.
               Dim hatalar = HataFormu(Of jalvirofaturahalariform)()
               Tikla(f.xmlac, Yaz("jalviro.txt", JalviroDisa))
               ' Cancelled invoices (IPTAL 1) stay out; without [FatTur] no type is found. F003 has no
               ' division: its warehouse 3 is found under division 0.
               Assert.Equal({"F001", "F002", "F003"}, Sutun(f.GridView1, "NO"))
               Assert.Contains(Mesajlar, Function(m) m.StartsWith("Fatura Türü Bulunamadı"))
               ' HATA marks F001, already in, and F002 with its unknown customer and item; VAR is
               ' 1 only for the seeded F001; EFAT is 2 for C001, the account with ACCEPTEINV 1 and
               ' PROFILEID 2, and 0 for C002 and the unknown C999.
               Assert.Equal({"1", "1", ""}, Sutun(f.GridView1, "HATA"))
               Assert.Equal({"1", "0", "0"}, Sutun(f.GridView1, "VAR"))
               Assert.Equal({"2", "0", "0"}, Sutun(f.GridView1, "EFAT"))
               ' Single means one error form listed all three problems in a single memo.
               Assert.Contains("C999 Kodlu Cari Bulunamadı", hatalar.Single())
               Assert.Contains("X9 Kodlu Malzeme Bulunamadı", hatalar.Single())
               Assert.Contains("F001 Numaralı Fatura Daha Önce Aktarılmış", hatalar.Single())
               ' Row handle 2 is F003; faturasatiryukle loads the focused invoice's lines, giving
               ' the item line (TUR 0) and its discount as a separate line (TUR 2).
               f.GridView1.FocusedRowHandle = 2
               f.faturasatiryukle()
               Assert.Equal({"0", "2"}, Sutun(f.GridView2, "TUR"))

               ' Seçenekler: toptan satış (8) is the export's type S; the list is reloaded with it.
               Diyalogda(Of jalvirofaturaparametreform)(Sub(pf)
                                                                  pf.GridView1.SetRowCellValue(7, "XMLKOD", "S")
                                                                  ' fattakip is ticked before SimpleButton1 stores the
                                                                  ' grid in the settings file read back below.
                                                                  pf.fattakip.Checked = True
                                                                  pf.SimpleButton1.PerformClick()
                                                              End Sub)
               ' The reload after saving can raise the error form again; this call closes it, and
               ' its text is not used.
               HataFormu(Of jalvirofaturahalariform)()
               Tikla(f.BarLargeButtonItem2)
               Assert.True(jalvirofaturaparametretamam)
               ' The mapping is stored as key 8 with value S in section FatTur, and every row,
               ' F002 with its errors included, now gets TUR 8.
               Assert.Equal("S", degiskenler.ReadINI("FatTur", "8", ayar))
               Assert.Equal({"8", "8", "8"}, Sutun(f.GridView1, "TUR"))

               ' Bul: one date leaves F001; after Temizle, customer C00 leaves F001 and F003.
               Diyalogda(Of jalvirofaturabulform)(Sub(b)
                                                       ' Only the first date is set, and only F001 carries
                                                       ' it.
                                                       b.tarih1.DateTime = #1/15/2026#
                                                       b.SimpleButton1.PerformClick()
                                                   End Sub)
               HataFormu(Of jalvirofaturahalariform)()
               Tikla(f.BarLargeButtonItem7)
               Assert.Equal({"F001"}, Sutun(f.GridView1, "NO"))
               Diyalogda(Of jalvirofaturabulform)(Sub(b)
                                                       b.tarih1.DateTime = #1/16/2026#
                                                       ' SimpleButton2 clears the date and type just set,
                                                       ' so the text filter that follows works alone: C00
                                                       ' is contained in C001 and C002 but not in C999.
                                                       b.fattur.SelectedIndex = 0
                                                       b.SimpleButton2.PerformClick()
                                                       b.tex.Text = "C00"
                                                       b.SimpleButton1.PerformClick()
                                                   End Sub)
               HataFormu(Of jalvirofaturahalariform)()
               Tikla(f.BarLargeButtonItem7)
               Assert.Equal({"F001", "F003"}, Sutun(f.GridView1, "NO"))

               ' Logo Xml Kaydet: the ticked F003, its discount as a line of its own.
               f.GridView1.SetRowCellValue(1, "SEC", "1")
               Dim cikti = Path.Combine(Kok, "jalviro_logo.xml")
               File.Delete(cikti)
               Tikla(f.xmlkaydetbuton, cikti)
               Assert.Contains("Xml Dosyası Oluşturuldu.", Mesajlar)
               Dim x As New XmlDocument
               x.Load(cikti)
               Assert.Equal("SALES_INVOICES", x.DocumentElement.Name)
               Dim fatura = x.SelectSingleNode("/SALES_INVOICES/INVOICE")
               ' Only ticked rows are written, so F001, whose SEC is not set, is left out.
               Assert.Equal(1, x.SelectNodes("//INVOICE").Count)
               Assert.Equal("8", fatura("TYPE").InnerText)
               Assert.Equal("F003", fatura("NUMBER").InnerText)
               ' The export's NO fills both NUMBER and DOC_TRACK_NR, and its FISNO V3 lands in
               ' NOTES1.
               Assert.Equal("F003", fatura("DOC_TRACK_NR").InnerText)
               Assert.Equal("17.01.2026", fatura("DATE").InnerText)
               Assert.Equal("C002", fatura("ARP_CODE").InnerText)
               Assert.Equal("V3", fatura("NOTES1").InnerText)
               Dim satirlar = fatura.SelectNodes("TRANSACTIONS/TRANSACTION")
               Assert.Equal(2, satirlar.Count)
               ' The item line keeps quantity 3 and unit price 100 and takes ADET from the unit
               ' set; the 30 off 300 becomes a separate TYPE 2 line with rate 10.
               Assert.Equal({"0", "M1", "3", "100", "ADET"}, {satirlar(0)("TYPE").InnerText, satirlar(0)("MASTER_CODE").InnerText, satirlar(0)("QUANTITY").InnerText, satirlar(0)("PRICE").InnerText, satirlar(0)("UNIT_CODE").InnerText})
               Assert.Equal({"2", "10"}, {satirlar(1)("TYPE").InnerText, satirlar(1)("DISCOUNT_RATE").InnerText})
               ' C002 has ACCEPTEINV 0, so no EINVOICE element is written.
               Assert.Null(fatura("EINVOICE"))
           End Sub)
    End Sub

    ''' <summary>
    ''' Builds one invoice: satir goes into a TYPE 0 transaction after its TYPE, followed by a fixed
    ''' TYPE 2 transaction; an empty satir leaves a line with no item.
    ''' </summary>
    Private Shared Function RalviLorFatura(no As String, cari As String, satir As String) As String
        Return "<INVOICE><TYPE>S</TYPE><TXTMUSTERIKOD>" & cari & "</TXTMUSTERIKOD><TXTMATBUNO>" & no & "</TXTMATBUNO><TRHISLEMTARIHI>15.01.2026</TRHISLEMTARIHI>" &
            "<DBLISKONTOTUTARI>0</DBLISKONTOTUTARI><DBLBRUTTUTAR>100</DBLBRUTTUTAR><DBLKDVTUTARI>20</DBLKDVTUTARI><DBLNETTUTAR>120</DBLNETTUTAR><SOURCE_WH>0</SOURCE_WH><PAYMENT_CODE></PAYMENT_CODE><LNGSTKOD></LNGSTKOD>" &
            "<TRANSACTIONS><TRANSACTION><TYPE>0</TYPE>" & satir & "<DBLKDVORANI>20</DBLKDVORANI></TRANSACTION><TRANSACTION><TYPE>2</TYPE><DBLMIKTAR>9</DBLMIKTAR></TRANSACTION></TRANSACTIONS></INVOICE>"
    End Function

    <Fact>
    Public Sub RalviLorFaturaOkunurAyarlaBulunurVeLogoXmlYazilir()
        UI(Sub()
               Baglan()
               LogoHazirla()
               ' No Ambflag is written for this screen; the settings file is only deleted.
               Dim ayar = Path.Combine(Klasor, sqlservermodul.Rstfirma & "RALVILORFatSetting")
               File.Delete(ayar)
               Dim f = Ac(Of ralvilorfatura)("00000100", "Fatura Aktarım")
               Dim hatalar = HataFormu(Of ralvilorfaturahalariform)()
               Tikla(f.xmlac, Yaz("ralvilor.xml", "<?xml version=""1.0""?><SALES_INVOICES>" &
                   RalviLorFatura("F001", "C001", "<TXTURUNKOD>M1</TXTURUNKOD><DBLMIKTAR>2</DBLMIKTAR><TXTURUNBIRIM>ADET</TXTURUNBIRIM><DBLBIRIMFIYAT>50</DBLBIRIMFIYAT>") &
                   RalviLorFatura("F002", "C999", "<TXTURUNKOD>X9</TXTURUNKOD><DBLMIKTAR>1</DBLMIKTAR><TXTURUNBIRIM></TXTURUNBIRIM><DBLBIRIMFIYAT>10</DBLBIRIMFIYAT>") &
                   RalviLorFatura("F003", "C002", "<TXTURUNKOD>M1</TXTURUNKOD><DBLMIKTAR>3</DBLMIKTAR><TXTURUNBIRIM>ADET</TXTURUNBIRIM><DBLBIRIMFIYAT>12,5</DBLBIRIMFIYAT><DBLISKYUZDE1>10</DBLISKYUZDE1><DBLISKYUZDE2>5</DBLISKYUZDE2><DBLISKYUZDE3></DBLISKYUZDE3>") &
                   "</SALES_INVOICES>"))
               Assert.Equal({"F001", "F002", "F003"}, Sutun(f.GridView1, "NO"))
               Assert.Contains(Mesajlar, Function(m) m.StartsWith("Fatura Türü Bulunamadı"))
               Assert.Equal({"1", "1", ""}, Sutun(f.GridView1, "HATA"))
               Assert.Equal({"1", "0", "0"}, Sutun(f.GridView1, "VAR"))
               Assert.Equal({"2", "0", "0"}, Sutun(f.GridView1, "EFAT"))
               Assert.Contains("C999 Kodlu Cari Bulunamadı", hatalar.Single())
               ' Only the code prefix of the item message is checked.
               Assert.Contains("X9 Kodlu", hatalar.Single())

               Diyalogda(Of ralvilorfaturaparametreform)(Sub(p)
                                                            ' Same mapping as for JalviRo: row handle 7 of the
                                                            ' parameter grid gets S, without the fattakip box.
                                                            p.GridView1.SetRowCellValue(7, "XMLKOD", "S")
                                                            p.SimpleButton1.PerformClick()
                                                        End Sub)
               HataFormu(Of ralvilorfaturahalariform)()
               Tikla(f.BarLargeButtonItem2)
               Assert.Equal("S", degiskenler.ReadINI("FatTur", "8", ayar))
               Assert.Equal({"8", "8", "8"}, Sutun(f.GridView1, "TUR"))

               Diyalogda(Of ralvilorfaturabulform)(Sub(b)
                                                      ' Only the text filter is set; C00 again leaves
                                                      ' C001's F001 and C002's F003.
                                                      b.tex.Text = "C00"
                                                      b.SimpleButton1.PerformClick()
                                                  End Sub)
               HataFormu(Of ralvilorfaturahalariform)()
               Tikla(f.BarLargeButtonItem7)
               Assert.Equal({"F001", "F003"}, Sutun(f.GridView1, "NO"))

               ' F001's account takes e-invoices with profile 2; F003's discounts 10 and 5 are lines of their own, its empty third slot none.
               f.GridView1.SetRowCellValue(0, "SEC", "1")
               f.GridView1.SetRowCellValue(1, "SEC", "1")
               Dim cikti = Path.Combine(Kok, "ralvilor_logo.xml")
               File.Delete(cikti)
               Tikla(f.xmlkaydetbuton, cikti)
               Assert.Contains("Xml Dosyası Oluşturuldu.", Mesajlar)
               Dim x As New XmlDocument
               x.Load(cikti)
               Dim ft = x.SelectNodes("/SALES_INVOICES/INVOICE")
               Assert.Equal(2, ft.Count)
               ' C001's ACCEPTEINV 1 and PROFILEID 2 become EINVOICE 1 and PROFILE_ID 2; C002 has
               ' neither.
               Assert.Equal({"8", "F001", "C001", "1", "2"}, {ft(0)("TYPE").InnerText, ft(0)("NUMBER").InnerText, ft(0)("ARP_CODE").InnerText, ft(0)("EINVOICE").InnerText, ft(0)("PROFILE_ID").InnerText})
               Assert.Null(ft(1)("EINVOICE"))
               Dim sat = ft(1).SelectNodes("TRANSACTIONS/TRANSACTION")
               ' F003 gives exactly three lines, the item and one per filled discount slot, so the
               ' export's fixed TYPE 2 transaction with DBLMIKTAR 9 adds no line of its own.
               Assert.Equal({"0", "2", "2"}, sat.Cast(Of XmlNode).Select(Function(n) n("TYPE").InnerText))
               ' The comma decimal 12,5 of the export is written as 12.5.
               Assert.Equal({"M1", "3", "12.5"}, {sat(0)("MASTER_CODE").InnerText, sat(0)("QUANTITY").InnerText, sat(0)("PRICE").InnerText})
               Assert.Equal({"10", "5"}, {sat(1)("DISCOUNT_RATE").InnerText, sat(2)("DISCOUNT_RATE").InnerText})

               ' An invoice without TRANSACTIONS after one with lines has no lines of its own.
               Tikla(f.xmlac, Yaz("ralvilor2.xml", "<?xml version=""1.0""?><SALES_INVOICES>" &
                   RalviLorFatura("F005", "C001", "<TXTURUNKOD>M1</TXTURUNKOD><DBLMIKTAR>2</DBLMIKTAR><TXTURUNBIRIM>ADET</TXTURUNBIRIM><DBLBIRIMFIYAT>50</DBLBIRIMFIYAT>") &
                   System.Text.RegularExpressions.Regex.Replace(RalviLorFatura("F006", "C002", ""), "<TRANSACTIONS>.*</TRANSACTIONS>", "") & "</SALES_INVOICES>"))
               ' The regex ran on F006's invoice string alone, so its greedy .* removed only
               ' F006's TRANSACTIONS and F005 kept its lines.
               Assert.Equal({"F005", "F006"}, Sutun(f.GridView1, "NO"))
               ' SatirTikla on F006 first must leave GridView2 empty rather than keep F005's
               ' lines; clicking F005 afterwards brings lines back.
               JguarFaturaTestleri.SatirTikla(f.GridControl1, 1)
               Assert.Equal(0, f.GridView2.RowCount)
               JguarFaturaTestleri.SatirTikla(f.GridControl1, 0)
               Assert.NotEqual(0, f.GridView2.RowCount)
           End Sub)
    End Sub

    <Fact>
    Public Sub IptalUzunYuklemeyiDurdurur()
        UI(Sub()
               Baglan()
               LogoHazirla()
               Dim f = Ac(Of jalvirofatura)("00001000", "Fatura Aktarım")
               ' A minimal voucher with no FISNO and no lines, repeated 2000 times below so the
               ' load lasts long enough to be cancelled.
               Dim fis = "<FIS><FISTIPI>S</FISTIPI><NO>N</NO><IPTAL>0</IPTAL><TARIH>15.01.2026</TARIH><MUSKODU>C001</MUSKODU><KALEMLER></KALEMLER></FIS>"
               ' İptal is pressed on the progress window once ten records are loaded.
               Dim t As New System.Windows.Forms.Timer With {.Interval = 5}
               ' A Windows Forms timer raises Tick through the UI message loop, so the handler
               ' only runs while the load lets messages through; it polls every 5 ms for the
               ' progress window.
               AddHandler t.Tick, Sub()
                                      Dim p = Application.OpenForms.OfType(Of progresformu).FirstOrDefault()
                                      ' Stopping the timer before the click makes İptal pressed
                                      ' only once; the text check keeps it from firing outside the
                                      ' loading phase.
                                      If p IsNot Nothing AndAlso p.Progrestex.Text = "Yükleniyor..." AndAlso p.ProgressBarControl1.Position > 10 Then t.Stop() : p.SimpleButton1.PerformClick()
                                  End Sub
               t.Start()
               Tikla(f.xmlac, Yaz("uzun.txt", "<?xml version=""1.0""?>" & vbLf & "<FISLER>" & String.Concat(Enumerable.Repeat(fis, 2000)) & "</FISLER>"))
               ' Stopped again in case the condition was never met, so no tick reaches the next
               ' part.
               t.Stop()
               Assert.Empty(Mesajlar)
               ' Some records were loaded before the cancel but not all 2000, and the cancelled
               ' load leaves the grid empty with no message.
               Assert.InRange(f.JALVIRO.Tables("BASLIK").Rows.Count, 10, 1999)
               Assert.Equal(0, f.GridView1.DataRowCount)
               Assert.False(Application.OpenForms.OfType(Of progresformu).Any())

               ' RalviLor's invoice load stops the same way; its bar still stands at the read's end when loading starts.
               Dim r As New ralvilorfatura
               r.Show()
               Bekle()
               t.Start()
               ' With an empty satir, each of the 2000 invoices has only fixed header values and a
               ' bare item line.
               Tikla(r.xmlac, Yaz("uzun.xml", "<?xml version=""1.0""?><SALES_INVOICES>" & String.Concat(Enumerable.Repeat(RalviLorFatura("F", "C001", ""), 2000)) & "</SALES_INVOICES>"))
               t.Stop()
               Assert.Empty(Mesajlar)
               ' The lower bound is 0 here because the position already exceeds 10 when loading
               ' starts, so the click may come before any record is stored.
               Assert.InRange(r.RALVILOR.Tables("BASLIK").Rows.Count, 0, 1999)
               Assert.Equal(0, r.GridView1.DataRowCount)
               Assert.False(Application.OpenForms.OfType(Of progresformu).Any())
           End Sub)
    End Sub

    <Fact>
    Public Sub CariFisOkunurAyarlaBulunurArpVeKasaXmlYazilirSayacArtar()
        UI(Sub()
               Baglan()
               LogoHazirla()
               ' Salesman SM1 is added for the third receipt's STKODU.
               LogoSql("INSERT INTO LG_SLSMAN (CODE,DEFINITION_) VALUES ('SM1','SATICI')")
               Dim ayar = Path.Combine(Klasor, sqlservermodul.Rstfirma & "jalviroCarifisSetting")
               File.Delete(ayar)
               ' The counter file holds the last receipt number; starting at 5, the three loaded
               ' receipts get 6, 7 and 8, padded to twelve digits after SOLRETOR.
               File.WriteAllText(Path.Combine(Klasor, "jalvirocarifisno"), "5")
               Dim f = Ac(Of jalvirocarihesapfisform)("00001000", "Cari Hesap Fiş Aktarımı")
               Dim hatalar = HataFormu(Of jalvirocarifishatalariform)()
               ' Builds one cash receipt; its MAKBUZNO is M- plus the customer code, which comes
               ' back as DOC_NUMBER.
               Dim tahsilat = Function(cari As String, tutar As String, ack As String, st As String) "<NAKITTAHSILAT><TARIH>15.01.2026</TARIH><TUTAR>" & tutar &
                   "</TUTAR><ACIKLAMA>" & ack & "</ACIKLAMA><CARIKODU>" & cari & "</CARIKODU><MAKBUZNO>M-" & cari & "</MAKBUZNO><STKODU>" & st & "</STKODU></NAKITTAHSILAT>"
               ' Replace shifts the second receipt's date by one day, and the first receipt uses a
               ' comma decimal amount.
               Tikla(f.xmlac, Yaz("tahsilat.xml", "<?xml version=""1.0""?><NAKITTAHSILATLAR>" & tahsilat("C001", "100,5", "TAHSILAT A", "") &
                   tahsilat("C999", "20", "TAHSILAT B", "").Replace("15.01", "16.01") & tahsilat("C002", "30", "TAHSILAT C", "SM1") & "</NAKITTAHSILATLAR>"))
               Assert.Equal({"SOLRETOR000000000006", "SOLRETOR000000000007", "SOLRETOR000000000008"}, Sutun(f.GridView1, "FISNO"))
               ' Only the C999 receipt is marked with HATA.
               Assert.Equal({"", "1", ""}, Sutun(f.GridView1, "HATA"))
               Assert.Contains("C999 Kodlu Cari Bulunamadı", hatalar.Single())

               Diyalogda(Of jalvirocarifisparametreform)(Sub(p)
                                                            ' ozkod ends up as AUXIL_CODE in the account
                                                            ' voucher, and kasakod as SD_CODE in the cash file
                                                            ' and as the KasaKod setting.
                                                            p.ozkod.Text = "OZ1"
                                                            p.kasakod.Text = "K01"
                                                            p.SimpleButton1.PerformClick()
                                                        End Sub)
               HataFormu(Of jalvirocarifishatalariform)()
               Tikla(f.BarLargeButtonItem4)
               Assert.True(jalvirocarifisparametretamam)
               Assert.Equal("K01", degiskenler.ReadINI("CarifisSetting", "KasaKod", ayar))

               ' Bul by one date, then by text.
               Diyalogda(Of jalvirocarifisbulform)(Sub(b)
                                                      ' The date filter is given as text; only the shifted
                                                      ' second receipt matches.
                                                      b.tarih1.Text = "16.01.2026"
                                                      b.SimpleButton1.PerformClick()
                                                  End Sub)
               HataFormu(Of jalvirocarifishatalariform)()
               Tikla(f.BarLargeButtonItem7)
               Assert.Equal({"SOLRETOR000000000007"}, Sutun(f.GridView1, "FISNO"))
               Diyalogda(Of jalvirocarifisbulform)(Sub(b)
                                                      ' With the date cleared, the text filter matches the
                                                      ' description TAHSILAT C, leaving receipt 8.
                                                      b.tarih1.Text = ""
                                                      b.tex.Text = "TAHSILAT C"
                                                      b.SimpleButton1.PerformClick()
                                                  End Sub)
               Tikla(f.BarLargeButtonItem7)
               Assert.Equal({"SOLRETOR000000000008"}, Sutun(f.GridView1, "FISNO"))

               ' Row handle 0 is receipt 8, the only row the filter left.
               f.GridView1.SetRowCellValue(0, "SEC", "1")
               Dim arp = Path.Combine(Kok, "arp.xml"), kasa = Path.Combine(Kok, "kasa.xml")
               File.Delete(arp) : File.Delete(kasa)
               ' Loading did not store the counter: the file still holds 5.
               Assert.Equal("5", File.ReadAllText(Path.Combine(Klasor, "jalvirocarifisno")))
               Tikla(f.xmlkaydetbuton, arp)
               ' Saving writes 8, the last number handed out during the load, even though only one
               ' receipt was ticked.
               Assert.Equal("8", File.ReadAllText(Path.Combine(Klasor, "jalvirocarifisno")))
               Tikla(f.kasanakitbuton, kasa)
               ' Both saves report success; the cash file is written after the account voucher.
               Assert.Equal(2, Mesajlar.Where(Function(m) m = "Xml Dosyası Oluşturuldu.").Count())
               Dim x As New XmlDocument
               x.Load(arp)
               Dim fis = x.SelectSingleNode("/ARP_VOUCHERS/ARP_VOUCHER")
               Assert.Equal({"SOLRETOR000000000008", "15.01.2026", "1", "OZ1", "TAHSILAT C"}, {fis("NUMBER").InnerText, fis("DATE").InnerText, fis("TYPE").InnerText, fis("AUXIL_CODE").InnerText, fis("NOTES1").InnerText})
               Dim hr = fis.SelectSingleNode("TRANSACTIONS/TRANSACTION")
               ' The receipt amount 30 becomes CREDIT, and STKODU SM1 becomes SALESMAN_CODE.
               Assert.Equal({"C002", "M-C002", "30", "SM1"}, {hr("ARP_CODE").InnerText, hr("DOC_NUMBER").InnerText, hr("CREDIT").InnerText, hr("SALESMAN_CODE").InnerText})
               x.Load(kasa)
               Dim sd = x.SelectSingleNode("/SD_TRANSACTIONS/SD_TRANSACTION")
               Assert.Equal({"11", "K01", "SOLRETOR000000000008", "30"}, {sd("TYPE").InnerText, sd("SD_CODE").InnerText, sd("NUMBER").InnerText, sd("AMOUNT").InnerText})
               ' The attached account transaction's DESCRIPTION is C002's DEFINITION_ IKINCI from
               ' the card table, not the receipt's description.
               Assert.Equal({"C002", "IKINCI", "30"}, {sd("ATTACHMENT_ARP")("TRANSACTION")("ARP_CODE").InnerText, sd("ATTACHMENT_ARP")("TRANSACTION")("DESCRIPTION").InnerText, sd("ATTACHMENT_ARP")("TRANSACTION")("CREDIT").InnerText})
           End Sub)
    End Sub

    ''' <summary>
    ''' Reads LASTASGND for one APPMODULE straight from the database, bypassing the forms, to check
    ''' which numbers a save stored.
    ''' </summary>
    Private Shared Function Numara(modul As Integer) As String
        Using c As New SqlClient.SqlConnection(LogoBaglanti)
            c.Open()
            Return CStr(New SqlClient.SqlCommand("SELECT LASTASGND FROM L_LDOCNUM WHERE APPMODULE=" & modul, c).ExecuteScalar())
        End Using
    End Function

    <Fact>
    Public Sub DigitalFaturaOkunurNumaralanirFaturaKartVeIrsaliyeDosyalariYazilir()
        UI(Sub()
               Baglan()
               LogoHazirla()
               ' EFFSDATE is the first day of the current year, so the seeded series apply
               ' whenever the test runs.
               Dim yil = Now.Year & "-01-01"
               ' Three number series with last numbers 10, 20 and 30; the asserts below show
               ' APPMODULE 35 feeding the EFA numbers, 44 the EAR numbers and 46 the EIR dispatch
               ' numbers.
               LogoSql("INSERT INTO L_LDOCNUM (FIRMID,APPMODULE,DOCIDEN,EFFSDATE,LASTASGND) VALUES (1,35,1,@p0,'EFA2026000000010'),(1,44,2,@p0,'EAR2026000000020'),(1,46,1,@p0,'EIR2026000000030')", yil)
               Dim ayar = Path.Combine(Klasor, sqlservermodul.Rstfirma & "digitalFatSetting")
               File.Delete(ayar)
               ' Builds one voucher; ODEMETIPI, SEVKNO and ARACPLAKA feed the notes checked below.
               Dim fis = Function(no As String, cari As String, kalem As String) "<FIS><FISTIPI>S</FISTIPI><FISNO>" & no & "</FISNO><KAYITNO>K" & no & "</KAYITNO><IPTAL>0</IPTAL><TARIH>15.01.2026</TARIH><MUSKODU>" & cari &
                   "</MUSKODU><MUSADI>AD " & cari & "</MUSADI><SEVKNO>SV1</SEVKNO><ARACPLAKA>34AB</ARACPLAKA><ODEMETIPI>1</ODEMETIPI><KALEMLER><KALEM>" & kalem & "</KALEM></KALEMLER></FIS>"
               ' Besides the vouchers, the export lists item X9 and customer C999, whose details
               ' go into the card files written on save.
               Dim disa = Yaz("digital.txt", "<?xml version=""1.0""?>" & vbLf & "<FISLER>" &
                   fis("D001", "C001", "<URUNKODU>M1</URUNKODU><MIKTAR>2</MIKTAR><BIRIM>ADET</BIRIM><BIRIMFIYAT>50</BIRIMFIYAT><ORAN>0</ORAN><KDV>20</KDV><FIYAT>100</FIYAT>") &
                   fis("D002", "C999", "<URUNKODU>X9</URUNKODU><MIKTAR>1</MIKTAR><BIRIM></BIRIM><BIRIMFIYAT>10</BIRIMFIYAT><ORAN>0</ORAN><KDV>20</KDV><FIYAT>10</FIYAT>") &
                   fis("D003", "C002", "<URUNKODU>M1</URUNKODU><MIKTAR>3</MIKTAR><BIRIM>ADET</BIRIM><BIRIMFIYAT>100</BIRIMFIYAT><ORAN>0</ORAN><KDV>20</KDV><FIYAT>300</FIYAT><ISKONTOLAR><ISKONTO><ORAN>10</ORAN><TUTAR>30</TUTAR></ISKONTO></ISKONTOLAR>") &
                   "</FISLER>" & vbLf & "<URUNLER><URUN><KODU>X9</KODU><ADI>YENI URUN</ADI><KDV>20</KDV><DEPOZITO>0</DEPOZITO></URUN></URUNLER>" & vbLf &
                   "<MUSTERILER><MUSTERI><KODU>C999</KODU><ADI>YENI CARI</ADI><ADRESI>CAD</ADRESI><ILCE>MERKEZ</ILCE><IL>ANKARA</IL><TELEFON>1</TELEFON><FAKS>2</FAKS><POSTAKODU>06000</POSTAKODU><VERGIDAIRESI>VD</VERGIDAIRESI><VERGINO>123</VERGINO><ILGILI>KISI</ILGILI></MUSTERI></MUSTERILER>")
               ' D001 is seeded as already transferred, alongside F001 from LogoHazirla.
               LogoSql("INSERT INTO LG_001_01_INVOICE (TRCODE,FICHENO) VALUES (8,'D001')")
               Dim f As New digitalfatura
               f.Show()
               Bekle()
               ' digitalfatura uses jalvirofaturahalariform as its error form.
               Dim hatalar = HataFormu(Of jalvirofaturahalariform)()
               Tikla(f.xmlac, disa)
               Assert.Equal({"D001", "D002", "D003"}, Sutun(f.GridView1, "NO"))
               ' HATA marks D001, already in, and D002, whose customer is unknown.
               Assert.Equal({"1", "1", ""}, Sutun(f.GridView1, "HATA"))
               ' Profile 2 account: e-invoice; no e-invoice: e-archive (3); unknown account: 0.
               Assert.Equal({"2", "0", "3"}, Sutun(f.GridView1, "EFAT"))
               ' Row 0's notes: ODEMETIPI 1 reads as NAKİT, and SEVKNO and ARACPLAKA are joined
               ' with a slash.
               Assert.Equal({"ÖDEME TİPİ:NAKİT", "DAGITICI:SV1/34AB"}, {CStr(f.GridView1.GetRowCellValue(0, "NOTES2")), CStr(f.GridView1.GetRowCellValue(0, "NOTES1"))})
               Assert.Contains("C999 Kodlu Cari Bulunamadı", hatalar.Single())
               ' TUR is empty because the settings file was deleted.
               Assert.Equal({"", "", ""}, Sutun(f.GridView1, "TUR"))

               ' Seçenekler re-reads the settings file: type S is toptan satış (8), numbering from Logo on.
               degiskenler.WriteINI("FatTur", "8", "S", ayar)
               degiskenler.WriteINI("EFatSetting", "lgsblon", "1", ayar)
               HataFormu(Of jalvirofaturahalariform)()
               Tikla(f.BarLargeButtonItem2)
               Assert.Equal({"8", "8", "8"}, Sutun(f.GridView1, "TUR"))

               ' Selecting all numbers the rows by their EFAT: D001 as an e-invoice gets 10 + 1 =
               ' 11 from the EFA series, and D003 as an e-archive gets 20 + 1 = 21 from EAR; D002,
               ' with EFAT 0, keeps its own number. Dispatch numbers 31 and 32 go to the same two
               ' rows in order.
               f.tumunusecmenu.PerformClick()
               Assert.Equal({"EFA2026000000011", "D002", "EAR2026000000021"}, Sutun(f.GridView1, "NO"))
               Assert.Equal({"EIR2026000000031", "D002", "EIR2026000000032"}, Sutun(f.GridView1, "IRSNO"))
               Dim cikti = Path.Combine(Kok, "digital.xml"), irs = Path.Combine(Kok, "digital_irs.xml")
               ' Deletes the output, the dispatch file and the two card files named after the
               ' output's base name, so each Load below reads a file from this run.
               For Each d In {cikti, irs, Path.Combine(Kok, "digital_CariKartlar.xml"), Path.Combine(Kok, "digital_StokKartları.xml")}
                   File.Delete(d)
               Next
               Tikla(f.xmlkaydetbuton, cikti)
               ' Saving stores the last numbers used back in L_LDOCNUM, so later numbering
               ' continues after 11 and 21.
               Assert.Equal("EFA2026000000011", Numara(35))
               Assert.Equal("EAR2026000000021", Numara(44))
               Dim x As New XmlDocument
               x.Load(cikti)
               Dim ft = x.SelectNodes("/SALES_INVOICES/INVOICE")
               Assert.Equal({"EFA2026000000011", "D002", "EAR2026000000021"}, ft.Cast(Of XmlNode).Select(Function(n) n("NUMBER").InnerText))
               Assert.Equal({"8", "C002", "ÖDEME TİPİ:NAKİT"}, {ft(2)("TYPE").InnerText, ft(2)("ARP_CODE").InnerText, ft(2)("NOTES2").InnerText})
               ' D003's 10 percent discount is written as a TYPE 2 line.
               Assert.Contains("2", ft(2).SelectNodes("TRANSACTIONS/TRANSACTION").Cast(Of XmlNode).Select(Function(n) n("TYPE").InnerText))
               x.Load(Path.Combine(Kok, "digital_CariKartlar.xml"))
               ' The customer card file holds C999 with its ADI as TITLE, and the item card file
               ' holds X9.
               Assert.Equal({"C999", "YENI CARI"}, {x.SelectSingleNode("//AR_AP/CODE").InnerText, x.SelectSingleNode("//AR_AP/TITLE").InnerText})
               Assert.Equal(1, x.SelectNodes("//AR_AP").Count)
               x.Load(Path.Combine(Kok, "digital_StokKartları.xml"))
               Assert.Equal({"X9"}, x.SelectNodes("//ITEM/CODE").Cast(Of XmlNode).Select(Function(n) n.InnerText))

               ' The dispatch file reuses the IRSNO values set by the selection, and series 46 is
               ' advanced to 32.
               Tikla(f.BarLargeButtonItem3, irs)
               Assert.Equal("EIR2026000000032", Numara(46))
               x.Load(irs)
               Dim irsaliyeler = x.SelectNodes("/SALES_DISPATCHES/DISPATCH")
               Assert.Equal({"EIR2026000000031", "D002", "EIR2026000000032"}, irsaliyeler.Cast(Of XmlNode).Select(Function(n) n("NUMBER").InnerText))
               ' No progress window stays open after the saves.
               Assert.False(Application.OpenForms.OfType(Of progresformu).Any())
           End Sub)
    End Sub
End Class
