Imports System.Reflection
Imports System.Xml.Linq
Imports JALLEREN.My
Imports SOLRETOR.LOGO.Models

''' <summary>VELRENIA BOS: invoices from the VELRENIA.BOS service (stubs/VelreniaBos on 127.0.0.1:8089, user B1001,
''' password Gizli.123, stubs/VelreniaBos/invoices.xml), the card transfers and their settings.</summary>
Public Class VelreniaTestleri
    ''' <summary>
    ''' The file lives beside the runner. Tests delete it to start with no settings at all.
    ''' </summary>
    Private Shared ReadOnly IniDosya As String = Path.Combine(Klasor, "Velrenia.BOS.ini")

    ''' <summary>Logo as the sample data expects it: VB2024000101 already in, the other accounts and items known.</summary>
    Private Shared Sub LogoKur(hizmetVar As Boolean)
        For Each t In {"CLCARD", "ITEMS", "SRVCARD", "EMUHACC", "CRDACREF", "01_INVOICE"}
            LogoSql("DELETE FROM LG_001_" & t)
        Next
        ' An invoice with TRCODE 8 and this number is what makes the listing treat VB2024000101 as
        ' already present and leave it out of the count.
        LogoSql("INSERT INTO LG_001_01_INVOICE (TRCODE, FICHENO) VALUES (8, @p0)", "VB2024000101")
        ' Only these accounts and items exist, so invoice 103's account and item YP-9999 count as
        ' missing.
        For Each c In {"120.01.001", "320.01.001"}
            LogoSql("INSERT INTO LG_001_CLCARD (CARDTYPE, CODE, DEFINITION_) VALUES (3, @p0, @p0)", c)
        Next
        For Each c In {"YP-1001", "YP-2002"}
            LogoSql("INSERT INTO LG_001_ITEMS (CARDTYPE, CODE, NAME) VALUES (1, @p0, @p0)", c)
        Next
        ' Without SRV-BAKIM, the service-card transfer has exactly one row to write.
        If hizmetVar Then LogoSql("INSERT INTO LG_001_SRVCARD (CARDTYPE, CODE, DEFINITION_) VALUES (2, 'SRV-BAKIM', 'BAKIM')")
        ' These are the ledger codes that the accounting settings are checked against and that
        ' CRDACREF links join to.
        For Each c In {"120.01", "153.01", "600.01", "740.01", "600.02"}
            LogoSql("INSERT INTO LG_001_EMUHACC (CODE, DEFINITION_) VALUES (@p0, @p0)", c)
        Next
    End Sub

    ''' <summary>Settings as saved by the settings form.</summary>
    Private Shared Sub AyarKur(Optional parola As String = "Gizli.123")
        File.Delete(IniDosya)
        Dim s = "Velrenia.BOSFaturaAyarlar"
        ' The password is stored encrypted with the section name as key. AyarKur("Yanlis.1")
        ' therefore sends a wrong but well-formed password to the service.
        For Each kv In {({"KullaniciAdi", "B1001"}), ({"Parola", SOLRETOR.Core.Cryptography.Encrypt(parola, s)}), ({"MalzemeBirimSeti", "5"}), ({"HizmetBirimSeti", "6"})}
            INI.Write(IniDosya, s, kv(0), kv(1))
        Next
    End Sub

    Private Shared Function EkraniAc() As FormTalraRelFautraAktarimi
        Baglan()
        ' The test expects the "Fatura Aktarımı" link to be shown under this license string.
        degiskenler.lisansmodul = "10000000"
        Dim f = MyProject.Forms.anaform
        f.HepsiniGizle()
        f.Show()
        Bekle()
        LinkTikla(f.NavBarControl1, "Fatura Aktarımı")
        Bekle()
        Return Application.OpenForms.OfType(Of FormTalraRelFautraAktarimi)().Single()
    End Function

    ''' <summary>Opens the screen and lists March 2024.</summary>
    Private Shared Function Listele() As FormTalraRelFautraAktarimi
        Dim f = EkraniAc()
        ' This range starts before it ends and passes the six-month check, so the service is
        ' called.
        f.dtBaslangicTarihi.EditValue = New Date(2024, 3, 1)
        f.dtBitisTarihi.EditValue = New Date(2024, 3, 31)
        Mesajlar.Clear()
        f.btnListele.PerformClick()
        Return f
    End Function

    Private Shared Function Hucreler(g As DevExpress.XtraGrid.Views.Grid.GridView, ParamArray alanlar As String()) As String
        ' Fields are joined with "|" and rows with ";", so two rows of two fields read "a|b;c|d".
        Return String.Join(";", Enumerable.Range(0, g.DataRowCount).Select(Function(i) String.Join("|", alanlar.Select(Function(a) g.GetRowCellValue(i, a)))))
    End Function

    <Fact>
    Public Sub AyarYokkenAyarFormuAcilirKaydedilenlerGeriOkunur()
        File.Delete(IniDosya)
        UI(Sub()
               ' Armed before EkraniAc, because with no settings file the settings form opens
               ' while the screen is opening.
               Diyalogda(Of FormTalraRelFaturaAktarimiAyarlar)(Sub(a)
                                                                   a.tbKullaniciKodu.Text = "B1001" : a.tbParola.Text = "Gizli.123"
                                                                   a.tbBirimSetiKoduMalzeme.Text = "5" : a.tbBirimSetiKoduHizmet.Text = "6"
                                                                   a.cbSatinalmaFaturalariniListele.Checked = False : a.cbEFaturalariListele.Checked = True
                                                                   a.btnKaydet.PerformClick()
                                                               End Sub)
               Dim f = EkraniAc()
               ' The warning about missing service details comes first, then the save
               ' confirmation.
               Assert.Equal({"Öncelikle servis bilgilerini doldurmalısınız.", "Bilgiler kaydedildi."}, Mesajlar)
               Assert.NotEqual("Gizli.123", INI.Read(IniDosya, "Velrenia.BOSFaturaAyarlar", "Parola", ""))
               Diyalogda(Of FormTalraRelFaturaAktarimiAyarlar)(Sub(a) Assert.Equal("B1001|Gizli.123|5|6|False|True",
                   String.Join("|", a.tbKullaniciKodu.Text, a.tbParola.Text, a.tbBirimSetiKoduMalzeme.Text, a.tbBirimSetiKoduHizmet.Text, a.cbSatinalmaFaturalariniListele.Checked, a.cbEFaturalariListele.Checked)))
               ' Reopens the settings form. The handler armed above checks that every field,
               ' including the decrypted password, reads back as typed.
               f.btnAyarlar.PerformClick()
               Assert.True(FormTalraRelFaturaAktarimiAyarlar.BilgilerTamamMi)
               Assert.False(FormTalraRelFaturaAktarimiAyarlar.SatinalmaFaturalariListelensinMi)
           End Sub)
    End Sub

    <Fact>
    Public Sub ListeleYeniFaturalariGetirirSeciliFaturalarXmlOlur()
        LogoKur(True)
        AyarKur()
        Dim xml = Path.Combine(Path.GetTempPath(), "velrenia_" & Guid.NewGuid().ToString("N") & ".xml")
        UI(Sub()
               Dim f = Listele()
               ' The invoice already in the database is not counted, so the count is 3.
               Assert.Equal({"3 adet fatura okundu."}, Mesajlar)
               Dim g = f.GridView1
               ' VB2024000101 is in Logo already; 103 has an account and an item Logo lacks.
               Assert.Equal("VB2024000102|1|True|1800|324|180|1944;VB2024000103|8|False|3500|700|0|4200;VB2024000104|9|True|1200|240|0|1440",
                            Hucreler(g, "FICHENO", "TRCODE", "Exists", "GROSSTOTAL", "TOTALVAT", "TOTALDISCOUNTS", "NETTOTAL"))
               ' The private RowStyle handler is called with a fresh black appearance. The
               ' ForeColor it leaves shows which rows are flagged, and here only row 1, whose
               ' Exists is False, turns red.
               Dim stil = GetType(FormTalraRelFautraAktarimi).GetMethod("GridView1_RowStyle", BindingFlags.NonPublic Or BindingFlags.Instance)
               Dim renk = Function(h As Integer)
                              Dim a As New DevExpress.XtraGrid.Views.Grid.GridCellAppearance With {.ForeColor = Drawing.Color.Black, .Font = f.Font}
                              stil.Invoke(f, {g, New DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs(h, a)})
                              Return a.ForeColor
                          End Function
               Assert.Equal({Drawing.Color.Black, Drawing.Color.Red, Drawing.Color.Black}, {renk(0), renk(1), renk(2)})
               ' The account and item buttons are enabled because invoice 103 lacks both.
               ' SRV-BAKIM exists, so the service button stays off.
               Assert.True(f.btnCariKartlar.Enabled And f.btnMalzemeler.Enabled And f.btnXMLKaydet.Enabled)
               Assert.False(f.btnHizmetler.Enabled)
               ' Focusing a row fills GridView2 with that invoice's lines.
               g.FocusedRowHandle = 1
               Assert.Equal("YP-9999|False", Hucreler(f.GridView2, "STOCKCODE", "Exists"))
               g.FocusedRowHandle = 0
               ' Worked example for invoice 102: 10 × 180 = 1800 gross, a 10% discount line of
               ' 180, 20% VAT on 1620 = 324, net 1620 + 324 = 1944.
               Assert.Equal("0|YP-2002|10|180|ADET|20|324|1944|0|True;2||0|0||0|0|180|10|True",
                            Hucreler(f.GridView2, "LINETYPE", "STOCKCODE", "AMOUNT", "PRICE", "UNIT_CODE", "VAT", "VATAMNT", "TOTAL", "DISCPER", "Exists"))

               ' Rows with missing cards are not ticked.
               f.btnPopupTumunuIsaretle.PerformClick()
               ' Select-all ticks only the rows whose Exists is True.
               Assert.Equal("True;False;True", Hucreler(g, "Selected"))
               DosyaYolu = xml
               Mesajlar.Clear()
               f.btnXMLKaydet.PerformClick()
               Assert.Equal({"2 adet fatura XML olarak kaydedildi."}, Mesajlar)
           End Sub)
        Dim faturalar = XDocument.Load(xml).Root.Elements("INVOICE").ToList()
        ' Each INVOICE's TYPE equals the grid's TRCODE, and the totals match the grid's columns.
        Assert.Equal("1|VB2024000102|VB2024000102|11.03.2024|320.01.001|180|324|1800|1944;9|VB2024000104|VB2024000104|25.03.2024|120.01.001|0|240|1200|1440",
                     String.Join(";", faturalar.Select(Function(x) String.Join("|", {"TYPE", "NUMBER", "DOC_NUMBER", "DATE", "ARP_CODE", "TOTAL_DISCOUNTS", "TOTAL_VAT", "TOTAL_GROSS", "TOTAL_NET"}.Select(Function(n) x.Element(n).Value)))))
        ' Transactions appear in document order. The discount line carries only four values.
        Assert.Equal("0|YP-2002|10|180|1800|ADET|20|324|FREN BALATASI;2|1|10|180",
                     String.Join(";", faturalar(0).Element("TRANSACTIONS").Elements().Select(Function(x) String.Join("|", x.Elements().Select(Function(e) e.Value)))))
        Assert.Equal("4|SRV-BAKIM|3|400|SAAT", String.Join("|", {"TYPE", "MASTER_CODE", "QUANTITY", "PRICE", "UNIT_CODE"}.Select(Function(n) faturalar(1).Element("TRANSACTIONS").Element("TRANSACTION").Element(n).Value)))
    End Sub

    <Fact>
    Public Sub EksikKartlarMuhasebeBaglariylaLogoyaAktarilir()
        LogoKur(False)
        AyarKur()
        ' The accounting settings are set before UI, so the transfer forms read them when they
        ' open.
        VELRENIAAyarlar.CariKartMuhasebeKodBaslangici = "120.01."
        VELRENIAAyarlar.MalzemeAlimlarHesabi = "153.01" : VELRENIAAyarlar.MalzemeSatislarHesabi = "600.01"
        VELRENIAAyarlar.HizmetAlimlarHesabi = "740.01" : VELRENIAAyarlar.HizmetSatislarHesabi = "600.02"
        UI(Sub()
               Dim f = Listele()
               Assert.True(f.btnHizmetler.Enabled)
               Dim kalan As New List(Of Integer)
               For Each kart In {f.btnCariKartlar, f.btnMalzemeler, f.btnHizmetler}
                   ' Diyalogda(Of Form) takes the first visible modal form of any type. It is
                   ' armed before each click, so each handler meets the transfer form that click
                   ' opens.
                   Diyalogda(Of Form)(Sub(d)
                                          Dim tip = d.GetType()
                                          ' The transfer form's grid and buttons are not public,
                                          ' so they are reached by reflection.
                                          Dim gv = DirectCast(tip.GetProperty("GridView1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), DevExpress.XtraGrid.Views.Grid.GridView)
                                          Assert.Equal(1, gv.DataRowCount)
                                          DirectCast(tip.GetProperty("btnPopupTumunuIsaretle", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), DevExpress.XtraBars.BarItem).PerformClick()
                                          DirectCast(tip.GetProperty("btnSqleAktar", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d), DevExpress.XtraBars.BarItem).PerformClick()
                                          ' A written row leaves the grid, so 0 here means the
                                          ' single missing card was transferred.
                                          kalan.Add(gv.DataRowCount)
                                      End Sub)
                   kart.PerformClick()
               Next
               Assert.Equal({0, 0, 0}, kalan)
               ' Any error from a transfer would appear as an extra message beside the listing
               ' message.
               Assert.Empty(Mesajlar.Where(Function(m) m <> "3 adet fatura okundu."))
               Mesajlar.Clear()
               f.btnListele.PerformClick()
               Assert.Equal("True;True;True", Hucreler(f.GridView1, "Exists"))
               ' Once nothing is missing, all three card buttons are disabled.
               Assert.False(f.btnCariKartlar.Enabled Or f.btnMalzemeler.Enabled Or f.btnHizmetler.Enabled)
           End Sub)
        Dim kartlar As New List(Of String)
        Using c As New SqlClient.SqlConnection(LogoBaglanti)
            c.Open()
            ' The query joins each link to its ledger code and card. TRCODE picks the kind of card
            ' as seeded: 5 for accounts, 1 for items, and 3 or 4 for services. TYP orders the
            ' links within a card.
            Dim sorgu = "SELECT k.CODE, a.TRCODE, a.TYP, h.CODE FROM LG_001_CRDACREF a JOIN LG_001_EMUHACC h ON h.LOGICALREF = a.ACCOUNTREF JOIN {0} k ON k.LOGICALREF = a.CARDREF WHERE a.TRCODE IN ({1}) ORDER BY a.TYP"
            For Each t In {({"LG_001_CLCARD", "5"}), ({"LG_001_ITEMS", "1"}), ({"LG_001_SRVCARD", "3,4"})}
                Using r = New SqlClient.SqlCommand(String.Format(sorgu, t(0), t(1)), c).ExecuteReader()
                    While r.Read()
                        kartlar.Add(String.Join("|", r(0), r(1), r(2), r(3)))
                    End While
                End Using
            Next
        End Using
        ' The account's ledger code is the prefix plus the card code, so "120.01." and 120.01.099
        ' give "120.01.120.01.099". The item gets its purchases account with TYP 1 and its sales
        ' account with TYP 3.
        Assert.Equal({"120.01.099|5|1|120.01.120.01.099", "YP-9999|1|1|153.01", "YP-9999|1|3|600.01", "SRV-BAKIM|4|1|600.02"}, kartlar)
    End Sub

    <Fact>
    Public Sub TarihAraligiVeParolaDenetlenir()
        LogoKur(True)
        AyarKur("Yanlis.1")
        UI(Sub()
               Dim f = EkraniAc()
               ' Two rejected ranges: the first ends before it starts, the second is too long.
               ' Each gives its own message and no service call.
               For Each aralik In {({New Date(2024, 3, 31), New Date(2024, 3, 1)}), ({New Date(2024, 1, 1), New Date(2024, 6, 30)})}
                   f.dtBaslangicTarihi.EditValue = aralik(0)
                   f.dtBitisTarihi.EditValue = aralik(1)
                   f.btnListele.PerformClick()
               Next
               Assert.Equal({"Başlangıç tarihi bitiş tarihinden küçük olmalıdır.", "Tarih aralığı 6 aydan küçük olmalıdır."}, Mesajlar)
               ' The screen has no Catch for the service call: the 401 goes on to WinForms' unhandled-exception dialog.
               f.dtBaslangicTarihi.EditValue = New Date(2024, 3, 1)
               Dim hata = Assert.Throws(Of Net.WebException)(Sub() f.btnListele.PerformClick())
               Assert.Equal(Net.HttpStatusCode.Unauthorized, DirectCast(hata.Response, Net.HttpWebResponse).StatusCode)
               ' A failed call leaves the grid with no data source.
               Assert.Null(f.GridControl1.DataSource)
           End Sub)
    End Sub

    <Fact>
    Public Sub LogodaOlmayanMuhasebeKoduKaydedilmez()
        LogoKur(True)
        File.Delete(IniDosya)
        UI(Sub()
               Baglan()
               ' Each form checks its codes against LG_001_EMUHACC before saving.
               Dim cari As New FormAyarlarCLCARD, malzeme As New FormAyarlarITEMS, hizmet As New FormAyarlarSRVCARD
               cari.Show() : malzeme.Show() : hizmet.Show()
               Bekle()
               ' "121.01." is not a seeded ledger prefix, so it is refused with the main-account
               ' message.
               cari.tbMuhasebeKodu.Text = "121.01." : cari.btnKaydet.PerformClick()
               malzeme.tbAlimlarHesabi.Text = "153.99" : malzeme.tbSatislarHesabi.Text = "600.01" : malzeme.btnKaydet.PerformClick()
               ' An empty sales account is refused with the same message as an unknown code.
               hizmet.tbAlimlarHesabi.Text = "740.01" : hizmet.tbSatislarHesabi.Text = "" : hizmet.btnKaydet.PerformClick()
               Assert.Equal({"Ana hesap kodu bulunamadı. Kontrol edip tekrar deneyiniz.", "[Alımlar Hesabı] kodu muhasebe hesap kodlarında bulunmuyor!",
                             "[Satışlar Hesabı] kodu muhasebe hesap kodlarında bulunmuyor!"}, Mesajlar)
               ' Refused fields are saved as empty, while accepted fields on the same form are
               ' still saved (600.01, 740.01).
               Assert.Equal("||600.01|740.01|", String.Join("|", VELRENIAAyarlar.CariKartMuhasebeKodBaslangici, VELRENIAAyarlar.MalzemeAlimlarHesabi,
                   VELRENIAAyarlar.MalzemeSatislarHesabi, VELRENIAAyarlar.HizmetAlimlarHesabi, VELRENIAAyarlar.HizmetSatislarHesabi))
               cari.tbMuhasebeKodu.Text = "120.01." : cari.btnKaydet.PerformClick()
               Assert.Equal("120.01.", VELRENIAAyarlar.CariKartMuhasebeKodBaslangici)
           End Sub)
    End Sub

    <Fact>
    Public Sub FaturaTuruTrcodeyaCevrilir()
        UI(Sub()
               Dim f As New FormTalraRelFautraAktarimi
               ' FaturaTuru is private and is reached by reflection. It returns -1 where a type
               ' and direction have no TRCODE: "1" gives 1 as a purchase and -1 otherwise, "4"
               ' gives 6, and "7" as a purchase gives -1.
               Dim m = GetType(FormTalraRelFautraAktarimi).GetMethod("FaturaTuru", BindingFlags.NonPublic Or BindingFlags.Instance)
               Dim tur = Function(t As String, satinalma As Boolean) CShort(m.Invoke(f, {t, satinalma}))
               Assert.Equal({1S, -1S, 8S, 8S, 6S, 8S, 9S, 9S, 8S, 9S, -1S}, {tur("1", True), tur("1", False), tur("2", False), tur("3", False), tur("4", False),
                            tur("5", False), tur("6", False), tur("13", False), tur("14", False), tur("18", False), tur("7", True)})
           End Sub)
    End Sub

End Class
