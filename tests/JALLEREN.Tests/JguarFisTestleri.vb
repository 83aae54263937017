Imports System.Xml
Imports JALLEREN.Tests.JguarFaturaTestleri

''' <summary>The J-guar voucher, cash and cheque screens, opened from anaform's nav bar.</summary>
Public Class JguarFisTestleri
    ''' <summary>
    ''' Fis builds one FIBOVoucherHeader. ref, tip and no fill Internal_Reference, VTCode and
    ''' SlipNo, and the footnote is "Not " plus no. satirlar goes in unchanged as the Transactions
    ''' content, so callers pass one or more FisSatir results joined together. TotalDebit is fixed
    ''' at 50 whatever the lines hold.
    ''' </summary>
    Shared Function Fis(ref As String, tip As String, no As String, satirlar As String) As String
        Return $"<FIBOVoucherHeader><Internal_Reference value=""{ref}""/><BOStatus value=""1""/><VTCode value=""{tip}""/><SlipNo value=""{no}""/><SlipDate value=""1772361000""/>" &
            $"<TotalDebit value=""50""/><TotalCredit value=""0""/><Footnote value=""Not {no}""/><Division value=""1""/><Transactions>{satirlar}</Transactions></FIBOVoucherHeader>"
    End Function

    ''' <summary>
    ''' FisSatir builds one FIBOTransaction whose Internal_Reference is ref with "1" appended, so
    ''' two lines built with the same ref share a reference. A non-empty banka sets the cross bank
    ''' code to BNK1 and the account to banka. Otherwise both codes are empty. For example,
    ''' FisSatir("13", "120.02", "1", "75,5", "100") gives BNK1 and 100, which the grid later shows
    ''' as "BNK1 100".
    ''' </summary>
    Shared Function FisSatir(ref As String, cari As String, isaret As String, tutar As String, Optional banka As String = "") As String
        Return $"<FIBOTransaction><Internal_Reference value=""{ref}1""/><BOStatus value=""1""/><SourceSlipRef value=""{ref}""/><ARPRef Code=""{cari}""/><Sign value=""{isaret}""/>" &
            $"<Amount value=""{tutar}""/><SalePersonRef Code=""""/><CrossBankAccRefBankRef. Code=""{If(banka = "", "", "BNK1")}""/><CrossBankAccRef Code=""{banka}""/></FIBOTransaction>"
    End Function

    <Fact>
    Public Sub CariFisXmlAcSeceneklerBulKaydet()
        LogoKur()
        ' The three vouchers cover three cases. CF1 has the known account 120.01 and no bank. CF2
        ' has the unknown account 999 beside a valid line. CF3 is of type 70 and uses bank account
        ' 100 under BNK1, which has no mapping yet. "75,5" keeps its comma decimal and is expected
        ' to pass through unchanged.
        Dim dosya = Dosyaya("carifis.xml", "<?xml version=""1.0""?><Vouchers>" & Fis("11", "3", "CF1", FisSatir("11", "120.01", "0", "50")) &
                            Fis("12", "3", "CF2", FisSatir("12", "999", "1", "20") & FisSatir("12", "120.01", "1", "20")) & Fis("13", "70", "CF3", FisSatir("13", "120.02", "1", "75,5", "100")) & "</Vouchers>")
        UI(Sub()
               ' Deleting the settings file first means the run starts with no ozkod, workplace or
               ' bank mapping, so CF3 is expected to load in error.
               Baglan() : File.Delete(Path.Combine(Klasor, sqlservermodul.Rstfirma & "CarifisSetting"))
               Dim bul As String = ""
               ' The handler closes the error window and fills the search dialog with bul, then
               ' confirms it. It fills the parameters dialog with OZ1, the third workplace entry
               ' and one code=target mapping line, then confirms that too. The lambda captures
               ' bul, so reassigning bul later changes what the search receives.
               Diyalog = Sub(d)
                             If TypeOf d Is jgcarifishatalariform Then d.Close()
                             If TypeOf d Is jgcarifisbulform Then CType(d, jgcarifisbulform).tex.Text = bul : CType(d, jgcarifisbulform).SimpleButton1.PerformClick()
                             If TypeOf d Is jgcarifisparametreform Then
                                 Dim p = CType(d, jgcarifisparametreform)
                                 p.ozkod.Text = "OZ1" : p.isyr.SelectedIndex = 2 : p.hesaplar.Text = "BNK1 100=LB.100"
                                 p.SimpleButton1.PerformClick()
                             End If
                         End Sub
               Dim f = Ac(Of jgcarifisform)("Cari Hesap Fiş Aktarım")
               Tikla(f.xmlac, dosya)
               Bekle(1000)
               ' Rows are read as FISNO|HATA. HATA "1" flags a voucher with an error and empty
               ' means clean, so CF2 (unknown account) and CF3 (unmapped bank account) are
               ' flagged.
               Assert.Equal({"CF1|", "CF2|1", "CF3|1"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) f.GridView1.GetRowCellValue(i, "FISNO") & "|" & f.GridView1.GetRowCellValue(i, "HATA")))
               Assert.Contains("999 Kodlu Cari Bulunamadı", String.Join("|", degiskenler.CARIFISCARIHATALIST))
               Assert.Contains("BNK1 100 J-guar Banka Hesap No", String.Join("|", degiskenler.CARIFISBANKAHATALIST))
               ' The lines of a voucher: credit by sign 1, debit otherwise.
               SatirTikla(f.GridControl1, 2)
               ' CF3's single line has sign 1, so 75,5 lands in ALACAK and BORC stays empty.
               ' JBNKHSPKOD joins the bank code and account number with a space.
               Assert.Equal({"120.02", "", "75,5", "BNK1 100"}, {"CRKOD", "BORC", "ALACAK", "JBNKHSPKOD"}.Select(Function(c) f.GridView2.GetRowCellValue(0, c) & ""))
               ' Seçenekler maps the bank account; the reload resolves it.
               Tikla(f.BarLargeButtonItem4)
               Bekle(1500)
               Dim ini = Path.Combine(Klasor, sqlservermodul.Rstfirma & "CarifisSetting")
               ' The settings live in an INI file named after the firm plus "CarifisSetting".
               ' Section CarifisSetting holds Ozkod and Isyeri, with the chosen workplace stored
               ' as "001,ŞUBE". Section CarifisBnk holds hspcount and numbered jkod/lkod pairs,
               ' here the one pair from the single mapping line.
               Assert.Equal({"OZ1", "001,ŞUBE"}, {"Ozkod", "Isyeri"}.Select(Function(k) degiskenler.ReadINI("CarifisSetting", k, ini)))
               Assert.Equal({"1", "BNK1 100", "LB.100"}, {"hspcount", "jkod1", "lkod1"}.Select(Function(k) degiskenler.ReadINI("CarifisBnk", k, ini)))
               ' After the reload, CF3 no longer carries an error because its bank account now
               ' maps to LB.100.
               Assert.Equal("", f.GridView1.GetRowCellValue(2, "HATA"))
               ' SEC "1" ticks a row for export. CF2 stays unticked, so only CF1 and CF3 are
               ' expected in the output.
               f.GridView1.SetRowCellValue(0, "SEC", "1")
               f.GridView1.SetRowCellValue(2, "SEC", "1")
               Dim cikti = Yeni("carifis_logo.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               Dim fisler = XDocument.Load(cikti).Root.Elements("ARP_VOUCHER").ToList()
               ' Each ticked voucher becomes an ARP_VOUCHER that keeps its number and type, with
               ' AUXIL_CODE taken from the saved Ozkod.
               Assert.Equal({"CF1|3|OZ1", "CF3|70|OZ1"}, fisler.Select(Function(x) x.Element("NUMBER").Value & "|" & x.Element("TYPE").Value & "|" & x.Element("AUXIL_CODE").Value))
               Assert.Equal("1.03.2026", fisler(0).Element("DATE").Value)
               ' Single() fails the test unless each voucher yields exactly one TRANSACTION. CF1's
               ' sign-0 line exports as DEBIT 50. CF3's sign-1 line exports as CREDIT 75,5, with
               ' the mapped LB.100 as BANKACC_CODE rather than the source account.
               Dim t1 = fisler(0).Descendants("TRANSACTION").Single(), t3 = fisler(1).Descendants("TRANSACTION").Single()
               Assert.Equal({"120.01", "50"}, {t1.Element("ARP_CODE").Value, t1.Element("DEBIT").Value})
               Assert.Equal({"120.02", "75,5", "LB.100"}, {t3.Element("ARP_CODE").Value, t3.Element("CREDIT").Value, t3.Element("BANKACC_CODE").Value})
               ' Bul narrows the list by a line's account.
               bul = "999"
               Tikla(f.BarLargeButtonItem7)
               Bekle(1500)
               Assert.Equal({"CF2"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "FISNO"))))
           End Sub)
    End Sub

    ''' <summary>
    ''' KasaFis builds a FIBOSafeDepositSlipExchange with one FIBOSafeDepositTrans inside lines.
    ''' kasa is used for both the slip's and the line's CardRef, and tip becomes TransType. tutar is
    ''' used as both the slip Debit and the line Amount.
    ''' </summary>
    Shared Function KasaFis(ref As String, no As String, kasa As String, cari As String, tip As String, tutar As String) As String
        Return $"<FIBOSafeDepositSlipExchange><Reference value=""{ref}""/><BOStatus value=""1""/><FNumber value=""{no}""/><FDate value=""1772361000""/><Debit value=""{tutar}""/>" &
            $"<Notes value=""Kasa {no}""/><CardRef Code=""{kasa}""/><OrgUnitRef value=""1""/><lines><FIBOSafeDepositTrans><Reference value=""{ref}1""/><BOStatus value=""1""/><SlipRef value=""{ref}""/>" &
            $"<TransType value=""{tip}""/><ARPRef Code=""{cari}""/><TransNumber value=""T{no}""/><CardRef Code=""{kasa}""/><Amount value=""{tutar}""/><SalePersonRef Code=""""/></FIBOSafeDepositTrans></lines></FIBOSafeDepositSlipExchange>"
    End Function

    <Fact>
    Public Sub KasaFisXmlAcSeceneklerBulKaydet()
        LogoKur()
        ' KF2's first line has an unknown account, its second is clean.
        Dim temiz = Text.RegularExpressions.Regex.Match(KasaFis("22", "KF2", "K1", "120.01", "12", "15"), "<FIBOSafeDepositTrans>.*</lines>").Value
        ' Replacing "</lines>" in the 999 slip with temiz appends the clean line and closes lines
        ' again, so KF2 has two lines sharing the same references. KF3 uses safe K9, which the
        ' first mapping lacks.
        Dim dosya = Dosyaya("kasa.xml", "<?xml version=""1.0""?><Slips>" & KasaFis("21", "KF1", "K1", "120.01", "11", "40") & KasaFis("22", "KF2", "K1", "999", "12", "15").Replace("</lines>", temiz) &
                            KasaFis("23", "KF3", "K9", "120.02", "12", "25,5") & "</Slips>")
        UI(Sub()
               Baglan() : File.Delete(Path.Combine(Klasor, sqlservermodul.Rstfirma & "KasafisSetting"))
               ' kasalar starts with only K1 mapped. The handler reads it each time the parameters
               ' dialog opens, so reassigning it below changes what the dialog saves.
               Dim bul As String = "", kasalar As String = "K1=LK.01"
               Diyalog = Sub(d)
                             If TypeOf d Is jgkasafishatalariform Then d.Close()
                             If TypeOf d Is jgkasafisbulform Then CType(d, jgkasafisbulform).tex.Text = bul : CType(d, jgkasafisbulform).SimpleButton1.PerformClick()
                             If TypeOf d Is jgkasafisparametreform Then CType(d, jgkasafisparametreform).hesaplar.Text = kasalar : CType(d, jgkasafisparametreform).SimpleButton1.PerformClick()
                         End Sub
               Dim f = Ac(Of jgkasafisform)("Kasa İşlemleri Aktarım")
               ' The parameters are saved before the file is opened because the settings file was
               ' just deleted. Without the K1 mapping, KF1 could not load clean.
               Tikla(f.BarLargeButtonItem4)
               Tikla(f.xmlac, dosya)
               Bekle(1000)
               ' KF2 is flagged for its 999 line and KF3 for the unmapped safe K9.
               Assert.Equal({"KF1|", "KF2|1", "KF3|1"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) f.GridView1.GetRowCellValue(i, "FISNO") & "|" & f.GridView1.GetRowCellValue(i, "HATA")))
               Assert.Contains("999 Kodlu Cari Bulunamadı", String.Join("|", degiskenler.KASAFISCARIHATALIST))
               Assert.Contains("K9 J-guar Kasa kodu Eşleştirmesi Bulunamadı", String.Join("|", degiskenler.KASAFISKASAHATALIST))
               ' Mapping K9 too; the reload resolves it.
               kasalar = "K1=LK.01" & vbCrLf & "K9=LK.09"
               Tikla(f.BarLargeButtonItem4)
               Bekle(1500)
               Assert.Equal("", f.GridView1.GetRowCellValue(2, "HATA"))
               SatirTikla(f.GridControl1, 2)
               ' KF3's line keeps the source safe K9 in JKASAKOD and shows the mapped target LK.09
               ' in KASAKOD.
               Assert.Equal({"120.02", "K9", "LK.09", "25,5"}, {"CRKOD", "JKASAKOD", "KASAKOD", "TUTAR"}.Select(Function(c) f.GridView2.GetRowCellValue(0, c) & ""))
               f.GridView1.SetRowCellValue(0, "SEC", "1")
               f.GridView1.SetRowCellValue(2, "SEC", "1")
               Dim cikti = Yeni("kasa_logo.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               ' Each ticked slip becomes an SD_TRANSACTION that carries the source TransType as
               ' TYPE and the mapped safe code as SD_CODE. As the expected strings show, the
               ' attached ARP transaction holds CREDIT for type 11 and DEBIT for type 12. The
               ' inner Single fails if both or neither element is present.
               Dim h = XDocument.Load(cikti).Root.Elements("SD_TRANSACTION").ToList()
               Assert.Equal({"11|LK.01|01.03.2026|40|120.01|CREDIT", "12|LK.09|01.03.2026|25,5|120.02|DEBIT"}, h.Select(Function(x) String.Join("|", x.Element("TYPE").Value, x.Element("SD_CODE").Value, x.Element("DATE").Value, x.Element("AMOUNT").Value,
                   x.Descendants("ARP_CODE").Single().Value, x.Element("ATTACHMENT_ARP").Element("TRANSACTION").Elements().Single(Function(e) e.Name = "CREDIT" OrElse e.Name = "DEBIT").Name.LocalName)))
               ' As in the voucher test, the captured bul feeds the search dialog, and only KF2
               ' has a 999 line.
               bul = "999"
               Tikla(f.BarLargeButtonItem7)
               Bekle(1500)
               Assert.Equal({"KF2"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "FISNO"))))
           End Sub)
    End Sub

    ''' <summary>
    ''' Bordro builds a FIBOChqPrnRoll holding one cheque with one transaction. For modul "7" the
    ''' account is written as bank account hesap under BNK1; any other module puts hesap in CardRef.
    ''' The cheque number is "CEK0000" plus ref, the debtor is "Borçlu " plus ref, and tutar is used
    ''' as both Total and Amount.
    ''' </summary>
    Shared Function Bordro(ref As String, no As String, modul As String, hesap As String, tutar As String) As String
        Dim banka = If(modul = "7", $"<BankAccRefBankRef. Code=""BNK1""/><BankAccRef Code=""{hesap}""/>", $"<CardRef Code=""{hesap}""/>")
        Return $"<FIBOChqPrnRoll><Internal_Reference value=""{ref}""/><Op_Status value=""1""/><FType value=""1""/><FNumber value=""{no}""/><FDate value=""1772361000""/>" &
            $"<Master_Module value=""{modul}""/>{banka}<Total value=""{tutar}""/><Division value=""1""/><SalePersonRef Code=""""/><Transactions><FIBORollChqPrnTransaction><ChqPrnInfo><FIBOChequePromNote>" &
            $"<Internal_Reference value=""N{ref}""/><FNumber value=""CEK0000{ref}""/><Owing value=""Borçlu {ref}""/><CustBankAccountNo value=""HS{ref}""/><Serial_Number value=""SR{ref}""/><TransList><FIBOChqPrnTransaction>" &
            $"<Internal_Reference value=""T{ref}""/><BOStatus value=""1""/><RollRef value=""{ref}""/><TrCode value=""1""/><TrStatus value=""1""/><DocType value=""1""/><ChequePromNoteRef value=""N{ref}""/><DueDate value=""1775039400""/><FDate value=""1772361000""/><Amount value=""{tutar}""/>" &
            "</FIBOChqPrnTransaction></TransList></FIBOChequePromNote></ChqPrnInfo></FIBORollChqPrnTransaction></Transactions></FIBOChqPrnRoll>"
    End Function

    <Fact>
    Public Sub CekSenetXmlAcSeceneklerBulKaydet()
        LogoKur()
        ' Rolls 31 and 32 use module 5 with account 120.01 and the unknown 999. Roll 33 uses
        ' module 7 with bank account 100, which stays unmapped until the parameters are saved.
        Dim dosya = Dosyaya("ceksenet.xml", "<?xml version=""1.0""?><Rolls>" & Bordro("31", "CS00000031", "5", "120.01", "100") & Bordro("32", "CS00000032", "5", "999", "20") &
                            Bordro("33", "CS00000033", "7", "100", "300") & "</Rolls>")
        UI(Sub()
               Baglan() : File.Delete(Path.Combine(Klasor, sqlservermodul.Rstfirma & "ceksenetSetting"))
               Dim bul As String = ""
               Diyalog = Sub(d)
                             If TypeOf d Is jgceksenethatalariform Then d.Close()
                             If TypeOf d Is jgceksenetbulform Then CType(d, jgceksenetbulform).tex.Text = bul : CType(d, jgceksenetbulform).SimpleButton1.PerformClick()
                             If TypeOf d Is jgceksenetparametreform Then CType(d, jgceksenetparametreform).hesaplar.Text = "BNK1 100=LB.100" : CType(d, jgceksenetparametreform).SimpleButton1.PerformClick()
                         End Sub
               Dim f = Ac(Of jgceksenetform)("Çek/Senet Aktarım")
               Tikla(f.xmlac, dosya)
               Bekle(1000)
               ' LHESAP holds the resolved target account: 120.01 for the clean roll and empty for
               ' both rolls in error.
               Assert.Equal({"CS00000031|120.01|", "CS00000032||1", "CS00000033||1"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) String.Join("|", {"BORDNO", "LHESAP", "HATA"}.Select(Function(c) f.GridView1.GetRowCellValue(i, c) & ""))))
               Assert.Contains("999 Kodlu Cari Bulunamadı", String.Join("|", degiskenler.CEKSENETCARIHATALIST))
               Assert.NotEmpty(degiskenler.CEKSENETBANKAHATALIST)
               Tikla(f.BarLargeButtonItem4)
               Bekle(1500)
               ' Saving "BNK1 100=LB.100" and reloading clears roll 33's error and fills its
               ' LHESAP with the mapped LB.100.
               Assert.Equal({"", "LB.100"}, {f.GridView1.GetRowCellValue(2, "HATA") & "", f.GridView1.GetRowCellValue(2, "LHESAP") & ""})
               SatirTikla(f.GridControl1, 2)
               Assert.Equal({"CEK000033", "Borçlu 33", "300"}, {"PORTFOY", "BORCLU", "TUTAR"}.Select(Function(c) f.GridView2.GetRowCellValue(0, c) & ""))
               f.GridView1.SetRowCellValue(0, "SEC", "1")
               f.GridView1.SetRowCellValue(2, "SEC", "1")
               Dim cikti = Yeni("ceksenet_logo.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               Dim r = XDocument.Load(cikti).Root.Elements("CHQPN_ROLL").ToList()
               ' The roll number is the last 8 characters of FNumber.
               Assert.Equal({"00000031|5|120.01|01.03.2026|100", "00000033|7|LB.100|01.03.2026|300"}, r.Select(Function(x) String.Join("|", {"NUMBER", "MASTER_MODULE", "MASTER_CODE", "DATE", "TOTAL"}.Select(Function(e) x.Element(e).Value))))
               Dim t = r(1).Descendants("TRANSACTION").Single()
               ' The cheque number is cut the same way: "CEK000033" has nine characters, so its
               ' last eight give "EK000033".
               Assert.Equal({"EK000033", "Borçlu 33", "01.04.2026", "300"}, {"NUMBER", "OWING", "DUE_DATE", "AMOUNT"}.Select(Function(e) t.Element(e).Value))
               bul = "999"
               Tikla(f.BarLargeButtonItem7)
               Bekle(1500)
               Assert.Equal({"CS00000032"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "BORDNO"))))
           End Sub)
    End Sub

    <Fact>
    Public Sub VoyageCekSenetVeHavaleDosyalari()
        LogoKur()
        ' The bank tables are cleared and then hold one bank BNK1 with one account LB.100, the
        ' only account the bank lookups can return. Salesman S1 is added for the salesman name
        ' lookup.
        LogoSql("DELETE FROM LG_001_BNCARD") : LogoSql("DELETE FROM LG_001_BANKACC")
        LogoSql("INSERT INTO LG_SLSMAN (CODE,DEFINITION_) VALUES ('S1','SATICI BİR')")
        LogoSql("INSERT INTO LG_001_BNCARD (CODE,DEFINITION_,BRANCH) VALUES ('BNK1','BANKA BİR','MERKEZ')")
        ' INSERT … SELECT takes BANKREF from every BNCARD row. After the delete that is only BNK1,
        ' so exactly one account row is created.
        LogoSql("INSERT INTO LG_001_BANKACC (BANKREF,CARDTYPE,CODE,DEFINITION_) SELECT LOGICALREF,1,'LB.100','VADESİZ' FROM LG_001_BNCARD")
        ' There are two entries: a CEK for the known account 120.01 with bank details, and a SENET
        ' for the unknown 999 without them. Both use salesman S1.
        Dim cek = Dosyaya("voyage.xml", "<CEKSENETLER><CEKSENET><TUR>CEK</TUR><CARIKODU>120.01</CARIKODU><STKODU>S1</STKODU><DAGKODU>D</DAGKODU><TARIH>01.03.2026</TARIH>" &
                          "<TUTAR>150</TUTAR><ACIKLAMA>A</ACIKLAMA><NO>1</NO><BANKA>B</BANKA><SUBE>S</SUBE><BORCLU>Veli</BORCLU><VADETARIHI>01.04.2026</VADETARIHI></CEKSENET>" &
                          "<CEKSENET><TUR>SENET</TUR><CARIKODU>999</CARIKODU><STKODU>S1</STKODU><TARIH>02.03.2026</TARIH><TUTAR>60</TUTAR><BORCLU>Can</BORCLU><VADETARIHI>02.04.2026</VADETARIHI></CEKSENET></CEKSENETLER>")
        ' The second transfer has an empty STKODU, and only the first is exported later.
        Dim havale = Dosyaya("havale.xml", "<HAVALELER><HAVALE><CARIKODU>120.01</CARIKODU><STKODU>S1</STKODU><TARIH>03.03.2026</TARIH><TUTAR>500</TUTAR><ACIKLAMA>H1</ACIKLAMA><MAKBUZNO>M1</MAKBUZNO></HAVALE>" &
                             "<HAVALE><CARIKODU>120.02</CARIKODU><STKODU></STKODU><TARIH>04.03.2026</TARIH><TUTAR>70</TUTAR><ACIKLAMA>H2</ACIKLAMA><MAKBUZNO>M2</MAKBUZNO></HAVALE></HAVALELER>")
        UI(Sub()
               Baglan()
               Dim f As New voyageceksenetform
               f.Show()
               Bekle()
               Tikla(f.xmlac, cek)
               ' CARI is looked up from the account code and comes back empty for 999. SATICI is
               ' the salesman name looked up from STKODU.
               Assert.Equal({"120.01|ALFA LTD|SATICI BİR", "999||SATICI BİR"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) String.Join("|", {"CARIKODU", "CARI", "SATICI"}.Select(Function(c) f.GridView1.GetRowCellValue(i, c) & ""))))
               ' Each row gets a generated FISNO: "R" followed by seven uppercase hexadecimal
               ' digits.
               Assert.Matches("^R[0-9A-F]{7}$", CStr(f.GridView1.GetRowCellValue(0, "FISNO")))
               f.GridView1.SetRowCellValue(0, "SEC", "1")
               Dim cikti = Yeni("voyage_cek.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               ' With only the first row ticked, exactly one CHQPN_ROLL is expected, and the CEK
               ' entry exports with TYPE 1.
               Dim r = XDocument.Load(cikti).Root.Elements("CHQPN_ROLL").Single()
               Assert.Equal({"1", "120.01", "150", "S1"}, {"TYPE", "MASTER_CODE", "TOTAL", "SALESMAN_CODE"}.Select(Function(e) r.Element(e).Value))
               Assert.Equal({"01.04.2026", "Veli"}, {"DUE_DATE", "OWING"}.Select(Function(e) r.Descendants(e).Single().Value))
               ' Transfers: each row needs its bank account; the one picked in the BANKA cell stays there.
               Tikla(f.BarLargeButtonItem5, havale)
               ' The transfer file replaces the cheque rows, and each CARI is resolved from its
               ' account code.
               Assert.Equal({"ALFA LTD", "BETA AŞ"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "CARI"))))
               f.GridView1.SetRowCellValue(0, "SEC", "1")
               Tikla(f.xmlkaydetbuton, Yeni("yok.xml"))
               ' Saving while a ticked row has no bank account stops with this message.
               Assert.Equal("Satırlara Banka Hesabı Seçiniz.", Mesajlar.Last())
               ' The grid control hosts a DataGridView whose column Tags hold the GridColumn. The
               ' loop finds the BANKA column by FieldName, types LB.100 into both rows through the
               ' editing control and commits each with EndEdit.
               Dim d = f.GridControl1.Controls.OfType(Of DataGridView).Single()
               For s = 0 To 1
                   d.CurrentCell = d(d.Columns.Cast(Of DataGridViewColumn).First(Function(c) CType(c.Tag, DevExpress.XtraGrid.Columns.GridColumn).FieldName = "BANKA").Index, s)
                   d.BeginEdit(True)
                   d.EditingControl.Text = "LB.100"
                   d.EndEdit()
               Next
               Bekle()
               Assert.Equal("LB.100", f.GridView1.GetRowCellValue(0, "BANKA"))
               cikti = Yeni("voyage_havale.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Dim b = XDocument.Load(cikti).Root.Elements("BANK_VOUCHER").Single()
               ' Only row 0 is ticked, so one BANK_VOUCHER results, and MAKBUZNO is exported as
               ' DOC_NUMBER.
               Assert.Equal({"LB.100", "120.01", "500", "M1"}, {"BANKACC_CODE", "ARP_CODE", "AMOUNT", "DOC_NUMBER"}.Select(Function(e) b.Descendants(e).Single().Value))
               ' A lookup that fails, here on a lost connection, is reported.
               sqlservermodul.con.Close()
               Tikla(f.xmlac, cek)
               sqlservermodul.con.Open()
               Assert.StartsWith("Xml Yükleme Hatası.", Mesajlar.Last())
           End Sub)
    End Sub
End Class
