Imports System.Xml
Imports JALLEREN.My

''' <summary>The J-guar "Fatura Aktarım" screen, opened from anaform's nav bar.</summary>
Public Class JguarFaturaTestleri
    ''' <summary>anaform behind the licence, the J-guar link clicked; the screen it opened.</summary>
    Public Shared Function Ac(Of T As Form)(baslik As String) As T
        Baglan()
        ' The licence field is assigned before anaform is fetched and shown, so the form is
        ' created and displayed only after the value is in place.
        degiskenler.lisansmodul = "11111111"
        ' The My.Forms default instance is created on first access and reused until disposed, so
        ' repeated calls to Ac work on the same anaform.
        Dim a = MyProject.Forms.anaform
        a.HepsiniGizle()
        a.Show()
        LinkTikla(a.NavBarControl1, baslik)
        Bekle()
        ' Single throws if the click opened no form of type T or left more than one open, so a
        ' second Ac for the same screen fails unless the first was closed.
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>A file written into a temp folder for this test run.</summary>
    Public Shared Function Dosyaya(ad As String, icerik As String) As String
        ' Every fixture shares one folder under the temp path, so equal names across tests
        ' overwrite each other; CreateDirectory does nothing when the folder already exists.
        Dim yol = Path.Combine(Path.GetTempPath(), "jguartest", ad)
        Directory.CreateDirectory(Path.GetDirectoryName(yol))
        File.WriteAllText(yol, icerik)
        Return yol
    End Function

    ''' <summary>
    ''' Gives a path for a file the code under test must create; deleting it first lets File.Exists
    ''' afterwards show whether anything was written.
    ''' </summary>
    Public Shared Function Yeni(ad As String) As String
        Dim yol = Path.Combine(Path.GetTempPath(), "jguartest", ad)
        ' The folder is created first because File.Delete throws when the directory is missing but
        ' not when only the file is.
        Directory.CreateDirectory(Path.GetDirectoryName(yol))
        File.Delete(yol)
        Return yol
    End Function

    ''' <summary>Clicks a bar item, the file dialog it opens answered with dosya.</summary>
    Public Shared Sub Tikla(oge As DevExpress.XtraBars.BarItem, Optional dosya As String = Nothing)
        ' Stored before PerformClick because the dialog is raised inside the click; passing
        ' Nothing overwrites any path left by an earlier call.
        Ortam.DosyaYolu = dosya
        oge.PerformClick()
        Bekle()
    End Sub

    ''' <summary>A grid row made current, as a click on it does.</summary>
    Public Shared Sub SatirTikla(grid As Control, satir As Integer)
        Dim d = grid.Controls.OfType(Of DataGridView).Single()
        ' The first visible column is used because making a hidden column's cell current throws;
        ' satir is zero-based, so 2 is the third row, F003 in the fixture.
        d.CurrentCell = d(d.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index, satir)
        Bekle()
    End Sub

    ''' <summary>
    ''' ref ties the invoice, its dispatch header's InvoiceRef and its installment's ParentSlipRef
    ''' together. no becomes PreassgNumber with a B prefix, so F003 yields BF003, which DOC_NUMBER
    ''' later checks. Totals and date are fixed, and satirlar goes into Transactions verbatim.
    ''' Values are interpolated without escaping, so arguments must not contain quotes or angle
    ''' brackets.
    ''' </summary>
    Shared Function Fatura(ref As String, tur As String, cari As String, no As String, satirlar As String) As String
        Return $"<LOBOInvoice><Internal_Reference value=""{ref}""/><InvoiceType value=""{tur}""/><ARPRef Code=""{cari}""/>" &
            $"<InvoiceNumber value=""{no}""/><InvoiceDate value=""1772361000""/><PreassgNumber value=""B{no}""/><PreassgDate value=""1772361000""/>" &
            "<TotalDiscounts value=""0""/><TotalDiscounted value=""100""/><TotalVat value=""18""/><TotalNet value=""118""/><DivisionRef value=""1""/>" &
            "<SourceWHRef value=""0""/><PayPlanRef Code=""""/><TradingGrpCode value=""""/><SalePersonRef Code=""""/><PayStatus value=""0""/>" &
            $"<DefaultDispatch><MMBOSlipHeader><SlipNumber value=""I{no}""/><ShipmentLocRef Code=""""/><ARPOfReceipt Code=""""/><InvoiceRef value=""{ref}""/></MMBOSlipHeader></DefaultDispatch>" &
            $"<Transactions>{satirlar}</Transactions><Installments><FIBOPCInstallment><ParentSlipRef value=""{ref}""/><BOStatus value=""1""/></FIBOPCInstallment></Installments></LOBOInvoice>"
    End Function

    ''' <summary>
    ''' Every line has quantity 2, VAT 18 and total 20 whatever fiyat is; fiyat is written as given,
    ''' so "12,5" reaches the loader unchanged. Empty birimset and birim leave both unit codes
    ''' blank, as F004's D1 line does.
    ''' </summary>
    Shared Function Satir(ref As String, tip As String, kod As String, birimset As String, birim As String, Optional fiyat As String = "10") As String
        Return $"<MMBOTransaction><Internal_Reference value=""{ref}""/><InvoiceRef value=""{ref}""/><TransType value=""{tip}""/><Master_Reference Code=""{kod}""/>" &
            $"<IOCategory value=""1""/><Quantity value=""2""/><UOMRef Code=""{birim}""/><UnitSetRef value="""" Code=""{birimset}""/><Price value=""{fiyat}""/>" &
            "<DiscountRate value=""0""/><VATRate value=""18""/><Total value=""20""/><VATAmount value=""3,6""/><SourceWHRef value=""0""/></MMBOTransaction>"
    End Function

    ''' <summary>Logo rows the fixtures check against: one account, an item and a service card with unit set 05, an invoice already there.</summary>
    Public Shared Sub LogoKur()
        ' Each fixture table is emptied first so a test starts from the same rows in any run
        ' order; LG_SLSMAN gets no rows back, so no salesman code can be found.
        For Each t In {"LG_001_CLCARD", "LG_001_ITEMS", "LG_001_SRVCARD", "LG_001_UNITSETF", "LG_001_UNITSETL", "LG_001_01_INVOICE", "L_CAPIDIV", "L_CAPIWHOUSE", "LG_001_SPECODES", "LG_SLSMAN"}
            LogoSql("DELETE FROM " & t)
        Next
        ' Only 120.01 gets ACCEPTEINV and PROFILEID, so F003 on that account shows EFAT 2 and
        ' PROFILE_ID 2; 120.02 has neither.
        LogoSql("INSERT INTO LG_001_CLCARD (CARDTYPE,CODE,DEFINITION_,ACCEPTEINV,PROFILEID) VALUES (3,'120.01','ALFA LTD',1,2)")
        LogoSql("INSERT INTO LG_001_CLCARD (CARDTYPE,CODE,DEFINITION_) VALUES (3,'120.02','BETA AŞ')")
        LogoSql("INSERT INTO LG_001_UNITSETF (CODE,NAME) VALUES ('05','ADET')")
        ' The unit line, item and service card take unit set 05's LOGICALREF through a subquery,
        ' because the reference isn't fixed in this script.
        LogoSql("INSERT INTO LG_001_UNITSETL (UNITSETREF,LINENR,CODE,NAME) SELECT LOGICALREF,1,'ADET','ADET' FROM LG_001_UNITSETF WHERE CODE='05'")
        ' M1 and H1 both use set 05, whose only unit is ADET, so ADET lines pass and F004's KOLI
        ' line fails.
        LogoSql("INSERT INTO LG_001_ITEMS (CARDTYPE,CODE,NAME,NAME3,UNITSETREF) SELECT 1,'M1','MALZEME 1','',LOGICALREF FROM LG_001_UNITSETF WHERE CODE='05'")
        LogoSql("INSERT INTO LG_001_SRVCARD (CARDTYPE,CODE,DEFINITION_,UNITSETREF) SELECT 1,'H1','HİZMET 1',LOGICALREF FROM LG_001_UNITSETF WHERE CODE='05'")
        ' This row has type 8 and number F001, the same type and number FaturaDosyasi writes by
        ' default, so F001 is reported as already transferred.
        LogoSql("INSERT INTO LG_001_01_INVOICE (TRCODE,FICHENO) VALUES (8,'F001')")
        LogoSql("INSERT INTO L_CAPIDIV (FIRMNR,NR,NAME) VALUES (1,0,'MERKEZ'),(1,1,'ŞUBE')")
        LogoSql("INSERT INTO L_CAPIWHOUSE (FIRMNR,DIVISNR,NR,NAME) VALUES (1,1,0,'ANA AMBAR'),(1,1,2,'DEPO 2')")
        ' Each special-code kind has exactly one row, which the option test's picker handler needs
        ' before it confirms.
        LogoSql("INSERT INTO LG_001_SPECODES (CODETYPE,SPECODETYPE,SPECODE,DEFINITION_) VALUES (1,0,'OZ1','ÖZEL 1'),(2,0,'YT1','YETKİ 1')")
    End Sub

    ' F001 already in Logo, F002 with an unknown account, F003 clean (item, service, unit lines), F004 with bad item/unit set/unit,
    ' payment plan, trading group and salesman.
    Shared Function FaturaDosyasi(Optional tur As String = "8") As String
        ' The name carries tur, so sales ("8") and purchase ("1") fixtures don't overwrite each
        ' other. Replace binds to the last Fatura call only, so just F004 gets the PP99, TG9 and
        ' SP9 codes.
        Return Dosyaya("fatura" & tur & ".xml", "<?xml version=""1.0"" encoding=""utf-8""?><LOBOInvoices>" &
            Fatura("R1", tur, "120.01", "F001", Satir("R1", "0", "M1", "05", "ADET")) &
            Fatura("R2", tur, "999", "F002", Satir("R2", "0", "M1", "05", "ADET")) &
            Fatura("R3", tur, "120.01", "F003", Satir("R3", "0", "M1", "05", "ADET", "12,5") & Satir("R3", "4", "H1", "05", "ADET")) &
            Fatura("R4", tur, "120.02", "F004", Satir("R4", "0", "YOK", "99", "ADET") & Satir("R4", "3", "D1", "", "") & Satir("R4", "0", "M1", "05", "KOLI")).Replace(
                "<PayPlanRef Code=""""/><TradingGrpCode value=""""/><SalePersonRef Code=""""/>", "<PayPlanRef Code=""PP99""/><TradingGrpCode value=""TG9""/><SalePersonRef Code=""SP9""/>") &
            "</LOBOInvoices>")
    End Function

    <Fact>
    Public Sub XmlAcKontrolEdipLogoXmlYazar()
        LogoKur()
        UI(Sub()
               ' The settings file is deleted so options saved by the other test don't carry into
               ' this run; the expected POST_FLAGS differ with and without them.
               Baglan() : File.Delete(Path.Combine(Klasor, sqlservermodul.Rstfirma & "FatSetting"))
               Dim hatalar As String = Nothing
               ' Any dialog except the progress form is cast to the error form, so another form
               ' type would throw here. The four memos are joined behind labels so later asserts
               ' can tell which tab a message came from, and the form is closed so the test
               ' continues.
               Diyalog = Sub(d)
                             If TypeOf d Is progresformu Then Return
                             Dim h = CType(d, jgfaturahalariform)
                             hatalar = h.MemoEdit1.Text & "|cari:" & h.MemoEdit3.Text & "|mlz:" & h.MemoEdit7.Text & "|birim:" & h.MemoEdit8.Text
                             d.Close()
                         End Sub
               Dim f = Ac(Of jgfaturaaktarimform)("Fatura Aktarım")
               Tikla(f.xmlac, FaturaDosyasi())
               ' Faulty invoices are kept and listed in file order rather than dropped.
               Assert.Equal({"F001", "F002", "F003", "F004"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "NO"))))
               ' F001 fails as already present, F002 on its account, and F004 on its item and unit
               ' codes; only F003 is clean.
               Assert.Equal({"1", "1", "", "1"}, Enumerable.Range(0, 4).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "HATA"))))
               Assert.Equal("1", f.GridView1.GetRowCellValue(0, "VAR"))
               Assert.Equal("ALFA LTD", f.GridView1.GetRowCellValue(2, "CARI"))
               Assert.Equal("2", f.GridView1.GetRowCellValue(2, "EFAT"))
               Assert.Contains("F001 Numaralı Fatura Daha Önce Aktarılmış", String.Join("|", degiskenler.FATKONHATALIST))
               Assert.Contains("999 Kodlu Cari Bulunamadı", String.Join("|", degiskenler.CARIHATALIST))
               ' Both entries come from F004, since every other line uses M1 or H1, which exist.
               Assert.Equal(2, degiskenler.MLZHATALIST.Count)
               Assert.Contains("99 Kodlu Birim Seti Bulunamadı", String.Join("|", degiskenler.BIRIMSETHATALIST))
               Assert.Contains("KOLI Kodlu Birim Bulunamadı", String.Join("|", degiskenler.BIRIMHATALIST))
               ' The error form opened after the load, each kind in its tab.
               Assert.Contains("|cari:999 Kodlu Cari Bulunamadı", hatalar)
               Assert.Contains("|birim:99 Kodlu Birim Seti Bulunamadı", hatalar)
               ' KOLI is searched only after the |birim: marker, proving it sits in the unit memo;
               ' Substring throws if the marker is missing.
               Assert.Contains("KOLI Kodlu Birim Bulunamadı", hatalar.Substring(hatalar.IndexOf("|birim:")))
               ' Cleared so the next assert proves the button opened the error form again, not a
               ' leftover text.
               hatalar = Nothing
               Tikla(f.BarLargeButtonItem1)
               Assert.StartsWith("F001 Numaralı Fatura", hatalar)
               ' The lines of the focused invoice.
               SatirTikla(f.GridControl1, 2)
               Assert.Equal(2, f.GridView2.RowCount)
               Assert.Equal("H1", f.GridView2.GetRowCellValue(1, "KODU"))
               Assert.Equal("HİZMET 1", f.GridView2.GetRowCellValue(1, "ACK"))
               ' Saving with nothing ticked warns; with F003 ticked writes its invoice.
               Dim cikti = Yeni("logofatura.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Assert.StartsWith("Listeden Seçim Yapılmadı.", Mesajlar.Last())
               Assert.False(File.Exists(cikti))
               ' SEC holds strings, so "1" is what marks a row as chosen.
               f.GridView1.SetRowCellValue(2, "SEC", "1")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               Assert.Equal("Xml Dosyası Oluşturuldu.", Mesajlar.Last())
               Dim x = XDocument.Load(cikti)
               Assert.Equal("SALES_INVOICES", x.Root.Name.LocalName)
               Dim fat = x.Root.Elements("INVOICE").Single()
               ' DOC_NUMBER comes from PreassgNumber and PROFILE_ID from the account row, not from
               ' the invoice fields.
               Assert.Equal({"8", "F003", "01.03.2026", "120.01", "BF003", "246", "2"}, {"TYPE", "NUMBER", "DATE", "ARP_CODE", "DOC_NUMBER", "POST_FLAGS", "PROFILE_ID"}.Select(Function(e) fat.Element(e).Value))
               Dim satirlar = fat.Element("TRANSACTIONS").Elements("TRANSACTION").ToList()
               ' Prices stay as given, 12,5 and the default 10, and line types 0 and 4 pass
               ' through.
               Assert.Equal({"0|M1|2|12,5|ADET|18", "4|H1|2|10|ADET|18"}, satirlar.Select(Function(t) String.Join("|", {"TYPE", "MASTER_CODE", "QUANTITY", "PRICE", "UNIT_CODE", "VAT_RATE"}.Select(Function(e) t.Element(e).Value))))
               ' Invoices without delivery notes: no dispatch carries an InvoiceRef, and the invoices load with no dispatch number.
               Dim irsaliyesiz = File.ReadAllText(FaturaDosyasi())
               For Each r In {"R1", "R2", "R3", "R4"}
                   ' Only an InvoiceRef directly followed by </MMBOSlipHeader> matches, so the
                   ' dispatch header's is removed while each transaction's InvoiceRef, followed by
                   ' TransType, stays.
                   irsaliyesiz = irsaliyesiz.Replace($"<InvoiceRef value=""{r}""/></MMBOSlipHeader>", "</MMBOSlipHeader>")
               Next
               Tikla(f.xmlac, Dosyaya("irsaliyesiz.xml", irsaliyesiz))
               Assert.Equal({"F001", "F002", "F003", "F004"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "NO"))))
               ' With no dispatch linked to F003, its dispatch number column is empty.
               Assert.Equal("", f.GridView1.GetRowCellValue(2, "IRSNO"))
           End Sub)
    End Sub

    <Fact>
    Public Sub SeceneklerBulSilSecimYenileListe()
        LogoKur()
        UI(Sub()
               Baglan() : File.Delete(Path.Combine(Klasor, sqlservermodul.Rstfirma & "FatSetting"))
               ' The handler captures bul, so reassigning it later changes what the find dialog
               ' types.
               Dim bul As String = "F00"
               Diyalog = Sub(d)
                             If TypeOf d Is progresformu Then Return
                             If TypeOf d Is jgfaturahalariform Then d.Close()
                             If TypeOf d Is ozelkodform Then
                                 Dim o = CType(d, ozelkodform)
                                 ' The picker is confirmed only when it lists exactly one row;
                                 ' otherwise the handler returns without clicking.
                                 If o.GridView1.RowCount <> 1 Then Return
                                 o.SimpleButton1.PerformClick()
                             End If
                             ' In a single-line If, every statement after Then is conditional, so
                             ' both the text and the click run only for the find form.
                             If TypeOf d Is jgfaturabulform Then CType(d, jgfaturabulform).fatno.Text = bul : CType(d, jgfaturabulform).SimpleButton1.PerformClick()
                             If TypeOf d Is jgfaturaparametreform Then
                                 Dim p = CType(d, jgfaturaparametreform)
                                 p.RadioGroup1.EditValue = "1" : p.RadioGroup2.EditValue = "2" : p.RadioGroup3.EditValue = "2"
                                 p.isyr.SelectedIndex = 2
                                 p.ambar.SelectedIndex = 2
                                 p.odmpln.Checked = True : p.tcrislm.Checked = True : p.satel.Checked = True
                                 ' Each button opens the special-code picker, which this same
                                 ' handler answers through the ozelkodform branch before the
                                 ' parameter form is confirmed.
                                 p.fozkod.PerformButtonClick()
                                 p.fyetkod.PerformButtonClick()
                                 p.SimpleButton1.PerformClick()
                             End If
                         End Sub
               Dim f = Ac(Of jgfaturaaktarimform)("Fatura Aktarım")
               Tikla(f.xmlac, FaturaDosyasi())
               ' Seçenekler: INI written, the list reloaded with it.
               Tikla(f.BarLargeButtonItem2)
               Bekle(1500)
               Dim ini = Path.Combine(Klasor, sqlservermodul.Rstfirma & "FatSetting")
               ' PostFlag 245 here differs from the 246 written without options; the isyeri and
               ' ambar entries come from index 2 of each list.
               Assert.Equal({"245", "OZ1", "YT1", "001,ŞUBE", "002, DEPO 2"}, {"PostFlag", "Ozkod", "Yetkod", "Isyeri", "Ambar"}.Select(Function(k) degiskenler.ReadINI("FatSetting", k, ini)))
               Assert.Equal(4, f.GridView1.RowCount)
               ' F004's unknown payment plan, trading group and salesman are reported with their codes.
               Assert.Contains("PP99 Kodlu Ödeme Planı Bulunamadı", String.Join("|", degiskenler.ODMPLANHATALIST))
               Assert.Contains("TG9 Kodlu Ticari İslem Grubu Bulunamadı", String.Join("|", degiskenler.TICISLGRPHATALIST))
               Assert.Contains("SP9 Kodlu Satış Elemanı Bulunamadı", String.Join("|", degiskenler.SATELHATALIST))
               f.GridView1.SetRowCellValue(2, "SEC", "1")
               Dim cikti = Yeni("secenekli.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               Dim fat = XDocument.Load(cikti).Root.Element("INVOICE")
               ' DIVISION 1 and SOURCE_WH 2 are the NR values of the ŞUBE and DEPO 2 rows seeded
               ' by LogoKur.
               Assert.Equal({"245", "OZ1", "YT1", "1", "2"}, {"POST_FLAGS", "AUXIL_CODE", "AUTH_CODE", "DIVISION", "SOURCE_WH"}.Select(Function(e) fat.Element(e).Value))
               ' Purchase types write the PURCHASE root.
               Tikla(f.xmlac, FaturaDosyasi("1"))
               f.GridView1.SetRowCellValue(2, "SEC", "1")
               cikti = Yeni("alis.xml")
               Tikla(f.xmlkaydetbuton, cikti)
               Bekle(1500)
               Assert.Equal("PURCHASE_INVOICES", XDocument.Load(cikti).Root.Name.LocalName)
               ' Popup selection, Sil, Yenile.
               Tikla(f.tumunusecmenu)
               Assert.All(Enumerable.Range(0, 4), Sub(i) Assert.Equal("1", f.GridView1.GetRowCellValue(i, "SEC")))
               Tikla(f.tumseckaldirmenu)
               Assert.All(Enumerable.Range(0, 4), Sub(i) Assert.Equal("0", f.GridView1.GetRowCellValue(i, "SEC")))
               ' Row 1 is F002; Cevap answers the delete confirmation with Yes, so F002 leaves the
               ' list.
               SatirTikla(f.GridControl1, 1)
               Cevap = DialogResult.Yes
               Tikla(f.BarLargeButtonItem6)
               Assert.Equal({"F001", "F003", "F004"}, Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CStr(f.GridView1.GetRowCellValue(i, "NO"))))
               ' Yenile reloads from the file, bringing back all four invoices, F002 included.
               Tikla(f.yenilebuton)
               Bekle(1500)
               Assert.Equal(4, f.GridView1.RowCount)
               ' Bul narrows the list.
               bul = "F003"
               Tikla(f.BarLargeButtonItem7)
               Bekle(1500)
               Assert.Equal("F003", f.GridView1.GetRowCellValue(0, "NO"))
               Assert.Equal(1, f.GridView1.RowCount)
               ' List export and print preview.
               Dim liste = Yeni("liste.txt")
               ' The list is written to the path given as the dialog answer, so its text must
               ' contain the remaining row F003.
               Tikla(f.textkaydetmenu, liste)
               Assert.Contains("F003", File.ReadAllText(liste))
               Tikla(f.BarLargeButtonItem9)
               Assert.Equal("Print preview is not available in this build.", Mesajlar.Last())
           End Sub)
    End Sub
End Class
