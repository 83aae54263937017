Imports System.Xml
Imports JALLEREN.Tests.JguarFaturaTestleri

''' <summary>The J-guar "Cari Aktarım" and "Stok Aktarım" screens, opened from anaform's nav bar.</summary>
Public Class JguarKartTestleri
    ''' <summary>
    ''' Kart builds a FIBOARPCardExchange whose fields are derived from ref: tax id "VN"+ref,
    ''' identity number "TC"+ref and the posting CardRef. muh is the GL account code placed in
    ''' glPosting1. The address and contact fields are fixed.
    ''' </summary>
    Shared Function Kart(ref As String, kod As String, unvan As String, muh As String) As String
        Return $"<FIBOARPCardExchange><Internal_Reference value=""{ref}""/><Account_Type value=""3""/><Code value=""{kod}""/><Title value=""{unvan}""/>" &
            "<Auxil_Code value=""OK""/><Address1 value=""Cadde 1""/><Address2 value=""No 2""/><City value=""İZMİR""/><District value=""Konak""/><Town value=""Alsancak""/>" &
            $"<Country value=""TÜRKİYE""/><Telephone1 value=""232""/><Tax_Id value=""VN{ref}""/><Tax_Office value=""KONAK""/><Contact value=""Ali""/><Trading_Grp value=""""/><IDTCNo value=""TC{ref}""/>" &
            $"<glPosting1><MMBOPostingCodeDefinition><CardRef value=""{ref}""/><AccountRef Code=""{muh}""/></MMBOPostingCodeDefinition></glPosting1></FIBOARPCardExchange>"
    End Function

    ''' <summary>
    ''' Malzeme builds an MMBOItemExchange with card type tip, name "AD "+kod, and one unit
    ''' assignment naming unit set birimset and unit birim. The VAT rates are fixed at 18, 8 for
    ''' sales and 1 for returns.
    ''' </summary>
    Shared Function Malzeme(ref As String, tip As String, kod As String, birimset As String, birim As String) As String
        Return $"<MMBOItemExchange><Internal_Reference value=""{ref}""/><Card_Type value=""{tip}""/><Code value=""{kod}""/><Name value=""AD {kod}""/><Group_Code value=""G""/>" &
            $"<Vat value=""18""/><SalesVat value=""8""/><ReturnVat value=""1""/><UOMList><MMBOItemUnitAssignment><ItemRef value=""{ref}""/><LineNr value=""1""/>" &
            $"<UnitLineRefUomsetref. Code=""{birimset}""/><UnitLineRef Code=""{birim}""/></MMBOItemUnitAssignment></UOMList></MMBOItemExchange>"
    End Function

    <Fact>
    Public Sub CariXmlAcHatalarLogodaOlmayanlarKaydetBul()
        LogoKur()
        ' EMUHACC is left with the single GL account 120.01.001, so a posting code of 999 cannot
        ' resolve.
        LogoSql("DELETE FROM LG_001_EMUHACC")
        LogoSql("INSERT INTO LG_001_EMUHACC (CODE,DEFINITION_) VALUES ('120.01.001','ALICILAR')")
        ' Card 1 already exists in Logo. Card 2 is new with an unknown GL account, and card 3 is
        ' new and clean.
        Dim dosya = Dosyaya("cari.xml", "<?xml version=""1.0""?><Cards>" & Kart("1", "120.01", "ALFA LTD", "120.01.001") & Kart("2", "120.09", "YENİ GL", "999") &
                            Kart("3", "120.10", "YENİ TEMİZ", "120.01.001") & "</Cards>")
        UI(Sub()
               Dim hatalar As String = Nothing, bul As String = ""
               Diyalog = Sub(d)
                             ' Both memos of the error window are kept, joined by "|", before the
                             ' window is closed, so the asserts can search the whole text.
                             If TypeOf d Is jgcarihatalariform Then hatalar = CType(d, jgcarihatalariform).MemoEdit1.Text & "|" & CType(d, jgcarihatalariform).MemoEdit2.Text : d.Close()
                             If TypeOf d Is jgcaribulform Then CType(d, jgcaribulform).tex.Text = bul : CType(d, jgcaribulform).SimpleButton1.PerformClick()
                         End Sub
               Dim f = Ac(Of jgcariaktarimform)("Cari Aktarım")
               Tikla(f.xmlac, dosya)
               Bekle(1000)
               ' VAR "1" means the card already exists in Logo. 120.10 is missing yet its HATA
               ' stays empty, although its absence still appears in the error text.
               Assert.Equal({"120.01|1|", "120.09|0|1", "120.10|0|"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) String.Join("|", {"KODU", "VAR", "HATA"}.Select(Function(c) CStr(f.GridView1.GetRowCellValue(i, c))))))
               Assert.Contains("999 Kodlu Muhasebe Hesabı Bulunamadı", hatalar)
               Assert.Contains("120.10 Kodlu Cari Bulunamadı", hatalar)
               hatalar = Nothing
               ' hatalar was reset, so this assertion passes only if BarLargeButtonItem1 opens the
               ' error window again.
               Tikla(f.BarLargeButtonItem1)
               Assert.Contains("999 Kodlu Muhasebe", hatalar)
               ' "Logoda olmayanları seç" ticks the cards Logo lacks.
               Tikla(f.carimenulogodaolmayan)
               Assert.Equal({"0", "1", "1"}, Enumerable.Range(0, 3).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "SEC"))))
               ' Unticking card 2 leaves only 120.10 for export.
               f.GridView1.SetRowCellValue(1, "SEC", "0")
               Dim cikti = Yeni("cari_logo.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               Dim k = XDocument.Load(cikti).Root.Elements("AR_AP").Single()
               ' Tax_Office maps to TAX_OFFICE, Tax_Id to TAX_OFFICE_CODE, IDTCNo to TCKNO, and
               ' the posting account to GL_CODE.
               Assert.Equal({"120.10", "YENİ TEMİZ", "Cadde 1", "KONAK", "VN3", "TC3", "120.01.001"}, {"CODE", "TITLE", "ADDRESS1", "TAX_OFFICE", "TAX_OFFICE_CODE", "TCKNO", "GL_CODE"}.Select(Function(e) k.Element(e).Value))
               bul = "TEMİZ"
               Tikla(f.BarLargeButtonItem7)
               Bekle(1500)
               Assert.Equal(1, f.GridView1.RowCount)
               Assert.Equal("120.10", f.GridView1.GetRowCellValue(0, "KODU"))
               ' Delete, list export, print preview.
               Cevap = DialogResult.Yes
               Tikla(f.BarLargeButtonItem6)
               Assert.Equal(0, f.GridView1.RowCount)
               Tikla(f.yenilebuton)
               Bekle(1500)
               Assert.Equal(1, f.GridView1.RowCount)
               Dim liste = Yeni("cariliste.html")
               Tikla(f.menuhtmlkaydet, liste)
               Assert.Contains("120.10", File.ReadAllText(liste))
               Tikla(f.BarLargeButtonItem9)
               Assert.Equal("Print preview is not available in this build.", Mesajlar.Last())
           End Sub)
    End Sub

    <Fact>
    Public Sub StokXmlAcKontrolMalzemeVeHizmetDosyalari()
        LogoKur()
        ' M1 exists and is clean, and M2 names the unknown unit set 99. M3 (card type 12) asks for
        ' unit KOLI, which set 05 lacks. H9 is card type 30 and is reported as a missing purchased
        ' service.
        Dim dosya = Dosyaya("stok.xml", "<?xml version=""1.0""?><Items>" & Malzeme("1", "1", "M1", "05", "ADET") & Malzeme("2", "1", "M2", "99", "ADET") &
                            Malzeme("3", "12", "M3", "05", "KOLI") & Malzeme("4", "30", "H9", "05", "ADET") & "</Items>")
        UI(Sub()
               Dim hatalar As String = Nothing, bul As String = ""
               Diyalog = Sub(d)
                             ' The memos are found by name through all nested controls rather than
                             ' through typed fields.
                             If TypeOf d Is jgstokhatalariform Then hatalar = String.Join("|", d.Controls.Find("MemoEdit1", True).Concat(d.Controls.Find("MemoEdit2", True)).Select(Function(m) m.Text)) : d.Close()
                             If TypeOf d Is jgstokbulform Then CType(d, jgstokbulform).tex.Text = bul : CType(d, jgstokbulform).SimpleButton1.PerformClick()
                         End Sub
               Dim f = Ac(Of jgstokaktarimform)("Stok Aktarım")
               Tikla(f.xmlac, dosya)
               Bekle(1000)
               ' H9 has an empty HATA even though its message is in the error text.
               Assert.Equal({"M1|1|", "M2|0|1", "M3|0|1", "H9|0|"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) String.Join("|", {"KODU", "VAR", "HATA"}.Select(Function(c) CStr(f.GridView1.GetRowCellValue(i, c))))))
               Assert.Contains("99 Kodlu Birim Seti Bulunamadı", hatalar)
               Assert.Contains("05 Kodlu Birim Setinde  KOLI Kodlu Birim Bulunamadı", hatalar)
               Assert.Contains("H9 Kodlu Alınan Hizmet Bulunamadı", hatalar)
               Tikla(f.stokmenulogodaolmayan)
               ' The three cards missing from Logo are ticked: M2, M3 and H9.
               Assert.Equal({"0", "1", "1", "1"}, Enumerable.Range(0, 4).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "SEC"))))
               Dim cikti = Yeni("stok_logo.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               ' The export writes one file per kind, suffixed "-Malzeme" and "-Alış hizmet".
               ' Items become ITEM, with SalesVat as SELVAT; services become SERVICE, with
               ' ReturnVat as RETURNVAT. M2 is exported with set 99 despite its error.
               Assert.Equal({"1|M2|AD M2|18|99|8", "12|M3|AD M3|18|05|8"}, XDocument.Load(cikti & "-Malzeme").Root.Elements("ITEM").Select(Function(x) String.Join("|", {"CARD_TYPE", "CODE", "NAME", "VAT", "UNITSET_CODE", "SELVAT"}.Select(Function(e) x.Element(e).Value))))
               Assert.Equal({"H9|AD H9|18|05|1"}, XDocument.Load(cikti & "-Alış hizmet").Root.Elements("SERVICE").Select(Function(x) String.Join("|", {"CODE", "DESCRIPTION", "VAT_PERC", "UNITSET_CODE", "RETURNVAT"}.Select(Function(e) x.Element(e).Value))))
               bul = "M3"
               Tikla(f.BarLargeButtonItem7)
               Bekle(1500)
               Assert.Equal(1, f.GridView1.RowCount)
               ' stokmenutumseckaldir unticks the single remaining row.
               Tikla(f.stokmenutumseckaldir)
               Assert.Equal("0", f.GridView1.GetRowCellValue(0, "SEC"))
               Cevap = DialogResult.Yes
               Tikla(f.BarLargeButtonItem6)
               Assert.Equal(0, f.GridView1.RowCount)
               Tikla(f.yenilebuton)
               Bekle(1500)
               Assert.Equal(1, f.GridView1.RowCount)
               Dim liste = Yeni("stokliste.rtf")
               Tikla(f.menurtfkaydet, liste)
               Assert.Contains("M3", File.ReadAllText(liste))
               Tikla(f.BarLargeButtonItem9)
               Assert.Equal("Print preview is not available in this build.", Mesajlar.Last())
               ' A malformed file is reported and the progress window closes.
               Tikla(f.xmlac, Dosyaya("bozuk.xml", "<Items><MMBOItemExchange>"))
               Assert.StartsWith("Xml Okuma Hatası.", Mesajlar.Last())
               Assert.False(Application.OpenForms.OfType(Of progresformu).Any())
           End Sub)
    End Sub
End Class
