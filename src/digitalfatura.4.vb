' Reads an invoice XML export into string-typed DataTables and turns its receipts whose IPTAL is
' '0' into header rows for the JALVIRO tables shown on this form. faturaxmloku wraps the file
' under a single RSTFATURA root and fills four tables: faturafis from FIS elements, faturasatir
' from each receipt's KALEM items and their nested ISKONTO entries, faturaurun from URUN, and
' faturacari from MUSTERI. It adds a column for any element name it has not seen before, then
' calls faturayukle. faturayukle maps faturafis rows into JALVIRO.BASLIK, calls hatakontrol on a
' copy of it and binds that copy to GridControl1. Clicking or selecting a header row calls
' faturasatiryukle, which joins faturasatir on FATREF = REF and shows the result in GridControl2.
' These methods share the path faturaxmlyolu, the flag yuklemeiptal and the tables, so
' faturaxmloku must run before the others have anything to show.
Imports System.Xml
Imports DevExpress.XtraEditors
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports System.ComponentModel
Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub faturaxmloku()
        ' Each table is emptied of rows and then of columns below, so columns added on the fly
        ' while reading a previous file are dropped before the next file is read.
        faturafis.Rows.Clear()
        faturacari.Rows.Clear()
        irsaliye.Rows.Clear()
        faturasatir.Rows.Clear()
        faturafisbilgi.Rows.Clear()
        faturaurun.Rows.Clear()
        '*************************************************************
        faturafis.Columns.Clear()
        ' These columns are declared up front because faturayukle reads them by name with rs(...),
        ' which would throw if the XML had no such element. Every value, totals and dates
        ' included, is kept as a String.
        faturafis.Columns.Add("ID", Type.GetType("System.String"))
        faturafis.Columns.Add("SATISTEMSILCISIKODU", Type.GetType("System.String"))
        faturafis.Columns.Add("DAGITICIKODU", Type.GetType("System.String"))
        faturafis.Columns.Add("DAGITICIADI", Type.GetType("System.String"))
        faturafis.Columns.Add("ARACKODU", Type.GetType("System.String"))
        faturafis.Columns.Add("ARACPLAKA", Type.GetType("System.String"))
        faturafis.Columns.Add("SEVKNO", Type.GetType("System.String"))
        faturafis.Columns.Add("HATA", Type.GetType("System.String"))
        faturafis.Columns.Add("XML", Type.GetType("System.String"))
        faturafis.Columns.Add("FISTIPI", Type.GetType("System.String"))
        faturafis.Columns.Add("FISID", Type.GetType("System.String"))
        faturafis.Columns.Add("FISNO", Type.GetType("System.String"))
        faturafis.Columns.Add("IRSNO", Type.GetType("System.String"))
        faturafis.Columns.Add("SIPNO", Type.GetType("System.String"))
        faturafis.Columns.Add("NO", Type.GetType("System.String"))
        faturafis.Columns.Add("KAYITNO", Type.GetType("System.String"))
        faturafis.Columns.Add("BNO", Type.GetType("System.String"))
        faturafis.Columns.Add("NOTES1", Type.GetType("System.String"))
        faturafis.Columns.Add("NOTES2", Type.GetType("System.String"))
        faturafis.Columns.Add("IRSTARIH", Type.GetType("System.String"))
        faturafis.Columns.Add("IPTAL", Type.GetType("System.String"))
        faturafis.Columns.Add("TARIH", Type.GetType("System.String"))
        faturafis.Columns.Add("MUSKODU", Type.GetType("System.String")) 'MÜŞTERİ KODU
        faturafis.Columns.Add("MUSADI", Type.GetType("System.String")) 'MÜŞTERİ ADI
        faturafis.Columns.Add("VERGIDAIRESI", Type.GetType("System.String"))
        faturafis.Columns.Add("VERGINO", Type.GetType("System.String"))
        faturafis.Columns.Add("DEPOKODU", Type.GetType("System.String"))
        faturafis.Columns.Add("ODEMETIPI", Type.GetType("System.String"))
        faturafis.Columns.Add("TOPLAMBRUT", Type.GetType("System.String"))
        faturafis.Columns.Add("TOPLAMISKONTO", Type.GetType("System.String"))
        faturafis.Columns.Add("TOPLAMKDV", Type.GetType("System.String"))
        faturafis.Columns.Add("TOPLAMNET", Type.GetType("System.String"))
        faturafis.Columns.Add("VADETARIHI", Type.GetType("System.String"))
        faturafis.Columns.Add("SUBEADI", Type.GetType("System.String"))
        faturafis.Columns.Add("SUBEKODU", Type.GetType("System.String"))
        faturafis.Columns.Add("MERKEZKODU", Type.GetType("System.String"))
        '*************************************************************
        faturacari.Columns.Clear()
        ' faturacari starts with only ID; every other column comes from the child element names of
        ' MUSTERI.
        faturacari.Columns.Add("ID", Type.GetType("System.String"))
        '*************************************************************
        faturaurun.Columns.Clear()
        faturaurun.Columns.Add("ID", Type.GetType("System.String"))
        faturaurun.Columns.Add("KODU", Type.GetType("System.String"))
        faturaurun.Columns.Add("ADI", Type.GetType("System.String"))
        faturaurun.Columns.Add("KDV", Type.GetType("System.String"))
        faturaurun.Columns.Add("TIPI", Type.GetType("System.String"))
        faturaurun.Columns.Add("AGIRLIK", Type.GetType("System.String"))
        faturaurun.Columns.Add("HACIM", Type.GetType("System.String"))
        faturaurun.Columns.Add("FIYAT", Type.GetType("System.String"))
        faturaurun.Columns.Add("UNITE", Type.GetType("System.String"))
        faturaurun.Columns.Add("ALTBIRIM", Type.GetType("System.String"))
        faturaurun.Columns.Add("BIRIM0", Type.GetType("System.String"))
        faturaurun.Columns.Add("BIRIM1", Type.GetType("System.String"))
        faturaurun.Columns.Add("BIRIM2", Type.GetType("System.String"))
        faturaurun.Columns.Add("DEPOZITO", Type.GetType("System.String"))
        '*************************************************************
        irsaliye.Columns.Clear()
        irsaliye.Columns.Add("ID", Type.GetType("System.String"))
        '*************************************************************
        faturasatir.Columns.Clear()
        ' FATREF and TUR are filled by this loader itself. URUNKODU, MIKTAR, BIRIM, BIRIMFIYAT and
        ' KDV, which faturasatiryukle reads, are not declared here and exist only if some KALEM in
        ' the file carried those elements.
        faturasatir.Columns.Add("ID", Type.GetType("System.String"))
        faturasatir.Columns.Add("FATREF", Type.GetType("System.String"))
        faturasatir.Columns.Add("TUR", Type.GetType("System.String"))
        faturasatir.Columns.Add("BIRIMSETREF", Type.GetType("System.String"))
        faturasatir.Columns.Add("BIRIMSETCODE", Type.GetType("System.String"))
        faturasatir.Columns.Add("AMBAR", Type.GetType("System.String"))
        faturasatir.Columns.Add("HATA", Type.GetType("System.String"))
        faturasatir.Columns.Add("ACK", Type.GetType("System.String"))
        faturasatir.Columns.Add("ACK2", Type.GetType("System.String"))
        faturasatir.Columns.Add("price", Type.GetType("System.String"))
        faturasatir.Columns.Add("KODU", Type.GetType("System.String"))
        faturasatir.Columns.Add("ADI", Type.GetType("System.String"))
        faturasatir.Columns.Add("TIPI", Type.GetType("System.String"))
        faturasatir.Columns.Add("ORAN", Type.GetType("System.String"))
        faturasatir.Columns.Add("TUTAR", Type.GetType("System.String"))
        '*************************************************************
        faturafisbilgi.Columns.Clear()
        faturafisbilgi.Columns.Add("ID", Type.GetType("System.String"))

        '*************************************************************
        Dim xdr1, xdr2 As DataRow
        ' Each section numbers its rows from 1 with its own counter. xdrnosatir is shared by item
        ' rows and discount rows, so both draw IDs from one sequence.
        Dim xdrnofis As Integer = 0
        Dim xdrnosatir As Integer = 0
        Dim xdrnourun As Integer = 0
        Dim xdrnocari As Integer = 0
        Dim xdrnoirsaliye As Integer = 0
        ' xdr and xdriskonto each keep the InnerXml of the last child seen in the current FIS or
        ' KALEM, which is then parsed as that element's nested list.
        Dim xdr As String = ""
        Dim xdriskonto As String = ""
        ' Both grids are unbound before their source tables are cleared and rebuilt.
        GridControl1.DataSource = Nothing
        GridControl2.DataSource = Nothing
        Application.DoEvents()
        progresTex("Okunuyor...")
        ' The bar maximum of 5 holds only until the FIS count is known.
        progresMax(5)
        Application.DoEvents()
        Try
            ' The file's first line is read on its own so its text can serve as the target of the
            ' replacement below.
            Dim str1 = System.IO.File.ReadLines(faturaxmlyolu, System.Text.Encoding.Default).First
            Dim xmlstring As String = System.IO.File.ReadAllText(faturaxmlyolu, System.Text.Encoding.Default)
            ' Every occurrence of the first line's text is replaced with the resource header and
            ' an opening RSTFATURA tag, and a closing tag is appended. The file's top-level
            ' sections then sit under one root, which LoadXml needs and which the //RSTFATURA
            ' paths below expect.
            xmlstring = Replace(xmlstring, str1, My.Resources.XML.ToString + vbCrLf + "<RSTFATURA>")
            xmlstring = xmlstring + "</RSTFATURA>"
            Dim xmldosyası = New XmlDocument() 'OKUNAN XML DOSYASI
            Dim xmlfis = New XmlDocument()
            Dim xmliskonto As New XmlDocument()
            Dim xmlsonhazırlanan = New XmlDocument()
            Dim xmlcari = New XmlDocument()
            ' With no resolver, external resources such as DTDs or entity files are not fetched
            ' while any of these documents load.
            xmldosyası.XmlResolver = Nothing
            xmlfis.XmlResolver = Nothing
            xmliskonto.XmlResolver = Nothing
            xmlsonhazırlanan.XmlResolver = Nothing
            xmlcari.XmlResolver = Nothing
            Dim xmlnodelist As XmlNodeList
            Dim xmlnode, xmlnode_sonhazırlanan As XmlElement
            xmldosyası.LoadXml(xmlstring)
            progresMax(xmldosyası.SelectNodes("//RSTFATURA//FISLER//FIS").Count)
            xmlnodelist = xmldosyası.SelectNodes("//RSTFATURA//FISLER//FIS")
            ' For Each takes the node list once, so reassigning xmlnodelist inside this loop does
            ' not change which FIS elements are visited.
            For Each xmlnode In xmlnodelist
                xdrnofis = xdrnofis + 1
                progresValue(xdrnofis)
                xdr1 = faturafis.NewRow
                ' The ID is the receipt's 1-based position in the file. It later becomes BASLIK's
                ' ID and REF, and it is written as FATREF on every line row of this receipt.
                xdr1("ID") = xdrnofis
                faturafis.Rows.Add(xdr1)
                'fis bilgileri
                For Each node As XmlNode In xmlnode.ChildNodes
                    ' A column created on first sight of an element leaves DBNull in that column
                    ' for the rows added earlier.
                    If faturafis.Columns.Contains(node.Name) = False Then
                        faturafis.Columns.Add(node.Name, System.Type.GetType("System.String"))
                        faturafis.Rows(faturafis.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                    Else
                        faturafis.Rows(faturafis.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                    End If
                    ' Only the last child's InnerXml survives this loop, so a receipt's items must
                    ' be the content of its last child element. That content is wrapped in a
                    ' KALEMLER root below.
                    xdr = node.InnerXml

                Next
                'satır bilgileri
                xmlsonhazırlanan.LoadXml(My.Resources.XML.ToString + vbCrLf + "<KALEMLER>" + vbCrLf + xdr + vbCrLf + "</KALEMLER>")
                ' This reuses xmlnodelist for the items; the outer loop is unaffected for the
                ' reason given above.
                xmlnodelist = xmlsonhazırlanan.SelectNodes("//KALEMLER//KALEM")

                For Each xmlnode_sonhazırlanan In xmlnodelist

                    ' Line IDs keep counting across receipts and are not restarted for each FIS.
                    xdrnosatir = xdrnosatir + 1
                    xdr2 = faturasatir.NewRow
                    xdr2("ID") = xdrnosatir
                    faturasatir.Rows.Add(xdr2)
                    For Each node As XmlNode In xmlnode_sonhazırlanan.ChildNodes
                        If faturasatir.Columns.Contains(node.Name) = False Then
                            faturasatir.Columns.Add(node.Name, System.Type.GetType("System.String"))
                            faturasatir.Rows(faturasatir.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                            ' FATREF and TUR are set inside the child loop, so they are written
                            ' only when the KALEM has child nodes. TUR "0" marks an item row.
                            faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = xdrnofis
                            faturasatir.Rows(faturasatir.Rows.Count - 1)("TUR") = "0"

                        Else
                            faturasatir.Rows(faturasatir.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                            faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = xdrnofis
                            faturasatir.Rows(faturasatir.Rows.Count - 1)("TUR") = "0"
                        End If

                        ' The last child's InnerXml is kept as the candidate list of ISKONTO
                        ' entries for this item.
                        xdriskonto = node.InnerXml
                    Next
                    ' Discount rows directly follow their item in ID order. Example: FIS 1 with
                    ' item A carrying one ISKONTO, then item B, gives rows 1 = A (TUR 0), 2 =
                    ' discount (TUR 2) and 3 = B (TUR 0), all with FATREF 1.
                    If xdriskonto <> "" Then
                        xmliskonto.LoadXml(My.Resources.XML.ToString + vbCrLf + "<ISKONTOLAR>" + vbCrLf + xdriskonto + vbCrLf + "</ISKONTOLAR>")
                        For Each xmlnode_iskonto As XmlElement In xmliskonto.SelectNodes("//ISKONTOLAR//ISKONTO")
                            xdrnosatir = xdrnosatir + 1
                            xdr2 = faturasatir.NewRow
                            xdr2("ID") = xdrnosatir
                            faturasatir.Rows.Add(xdr2)
                            For Each node As XmlNode In xmlnode_iskonto.ChildNodes
                                If faturasatir.Columns.Contains(node.Name) = False Then
                                    faturasatir.Columns.Add(node.Name, System.Type.GetType("System.String"))
                                    faturasatir.Rows(faturasatir.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                                    faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = xdrnofis
                                    faturasatir.Rows(faturasatir.Rows.Count - 1)("TUR") = "2"
                                Else
                                    faturasatir.Rows(faturasatir.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                                    faturasatir.Rows(faturasatir.Rows.Count - 1)("FATREF") = xdrnofis
                                    faturasatir.Rows(faturasatir.Rows.Count - 1)("TUR") = "2"
                                End If

                            Next
                        Next


                    End If
                Next
            Next
            ' The product section is read from a fresh parse of the same wrapped string, and the
            ' progress maximum is reset to the URUN count.
            xmlfis.LoadXml(xmlstring)
            progresMax(xmlfis.SelectNodes("//RSTFATURA//URUNLER//URUN").Count)
            xmlnodelist = xmlfis.SelectNodes("//RSTFATURA//URUNLER//URUN")
            For Each xmlnode In xmlnodelist
                ' Product rows are numbered independently of receipts and lines, starting at 1.
                xdrnourun = xdrnourun + 1
                progresValue(xdrnourun)
                'fis bilgileri urunler
                xdr1 = faturaurun.NewRow
                xdr1("ID") = xdrnourun
                faturaurun.Rows.Add(xdr1)
                For Each node As XmlNode In xmlnode.ChildNodes
                    If faturaurun.Columns.Contains(node.Name) = False Then
                        faturaurun.Columns.Add(node.Name, System.Type.GetType("System.String"))
                        faturaurun.Rows(faturaurun.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                    Else
                        faturaurun.Rows(faturaurun.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                    End If
                Next
            Next

            'müsteri ekleme
            xmlcari.LoadXml(xmlstring)
            ' Customers get the same treatment: a fresh parse, a new progress maximum and their
            ' own 1-based ID sequence.
            progresMax(xmlcari.SelectNodes("//RSTFATURA//MUSTERILER//MUSTERI").Count)
            xmlnodelist = xmlcari.SelectNodes("//RSTFATURA//MUSTERILER//MUSTERI")
            For Each xmlnode In xmlnodelist
                xdrnocari = xdrnocari + 1
                progresValue(xdrnocari)
                xdr1 = faturacari.NewRow
                xdr1("ID") = xdrnocari
                faturacari.Rows.Add(xdr1)
                'cari bilgileri
                For Each node As XmlNode In xmlnode.ChildNodes
                    If faturacari.Columns.Contains(node.Name) = False Then
                        faturacari.Columns.Add(node.Name, System.Type.GetType("System.String"))
                        faturacari.Rows(faturacari.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                    Else
                        faturacari.Rows(faturacari.Rows.Count - 1)(node.Name) = Trim(node.InnerText)
                    End If
                Next
            Next
            Application.DoEvents()
            ' Cancellation is checked only here, after all sections are parsed. If set, it closes
            ' the progress form and skips faturayukle.
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            Try
                ' Any exception from faturayukle is discarded here, so it never reaches the outer
                ' Catch that clears faturaxmlyolu; faturayukle reports its own errors.
                faturayukle()
            Catch
            End Try

            progresKapat()
        Catch ex As Exception
            ' On a read error the path is cleared, so both refresh handlers refuse to reload until
            ' a new file is read.
            progresKapat()
            faturaxmlyolu = ""
            GridControl1.DataSource = Nothing
            XtraMessageBox.Show("Xml Okuma Hatası." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
    ''' <summary>
    ''' Returns, as a string, the index of deger in faturaturliste, unless the INI line-type setting
    ''' equals deger, in which case it returns the INI line-number setting.
    ''' </summary>
    Public Function fatturbul(ByVal deger As String) As String
        Dim geridonus As String = ""
        Dim icdeger As String
        Dim devirdeger As String
        ' Indices 1 to 30 are scanned and the last match wins. Example: if entries 3 and 7 both
        ' equal deger, the result is "7"; if none match, it is "".
        For i = 1 To 30
            If faturaturliste(i) = deger Then
                geridonus = i
            End If
        Next
        ' Both settings come from the FatSetting section of a file named from the startup folder,
        ' sqlservermodul.Rstfirma and "digitalFatSetting", and they are read on every call.
        icdeger = ReadINI("FatSetting", "satirsno", Application.StartupPath & "\" & sqlservermodul.Rstfirma & "digitalFatSetting")
        devirdeger = ReadINI("FatSetting", "satirstur", Application.StartupPath & "\" & sqlservermodul.Rstfirma & "digitalFatSetting")
        ' When satirstur equals deger, the value of satirsno replaces the list lookup.
        If devirdeger = deger Then
            Return icdeger
        Else
            Return geridonus
        End If


    End Function
    ''' <summary>
    ''' Builds JALVIRO.BASLIK from faturafis rows whose IPTAL is '0', calls hatakontrol on a copy,
    ''' and binds that copy to GridControl1.
    ''' </summary>
    Public Sub faturayukle()
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Seçiniz..." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        progresTex("Yükleniyor...")
        Hatakaydet(True, Hatayeri.AMBARHATA, "")
        ' GridControl1 stays unbound until the copy is bound at the end, so an early exit or an
        ' error leaves it empty.
        GridControl1.DataSource = Nothing
        Try
            faturaayaroku()
            JALVIRO.BASLIK.Clear()
            JALVIRO.BASLIK.Rows.Clear()
            JALVIRO.SATIR.Clear()
            JALVIRO.SATIR.Rows.Clear()
            GridControl2.DataSource = Nothing
            Dim xdrbaslik As DataRow
            Dim xdrno As Integer = 0
            ' Only rows whose IPTAL is exactly '0' are loaded; a receipt whose XML had no IPTAL
            ' value is skipped as well.
            Dim selectirs As DataRow() = faturafis.Select("IPTAL='0'")
            progresMax(selectirs.Count)
            For Each rs As DataRow In selectirs
                Application.DoEvents()
                xdrno = xdrno + 1
                progresValue(xdrno)
                ' Cancelling here leaves BASLIK partly filled and GridControl1 unbound.
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                Application.DoEvents()
                xdrbaslik = JALVIRO.BASLIK.NewRow
                ' ID and REF both carry the receipt's sequence number; REF is the key
                ' faturasatiryukle matches against FATREF.
                xdrbaslik("ID") = rs("ID").ToString
                xdrbaslik("SEC") = "0"
                xdrbaslik("HATA") = ""
                xdrbaslik("REF") = rs("ID").ToString
                xdrbaslik("TUR") = ""
                xdrbaslik("TURBUL") = rs("FISTIPI").ToString
                xdrbaslik("CRKOD") = rs("MUSKODU").ToString
                xdrbaslik("CARI") = rs("MUSADI").ToString
                xdrbaslik("VAR") = "0"
                xdrbaslik("EFAT") = "0"
                xdrbaslik("NO") = rs("FISNO").ToString
                xdrbaslik("IRSNO") = rs("FISNO").ToString
                xdrbaslik("TARIH") = rs("TARIH").ToString
                ' BNO falls back to the order number. Example: KAYITNO "" with SIPNO "S5" gives
                ' "S5"; KAYITNO "K1" gives "K1".
                xdrbaslik("BNO") = IIf(rs("KAYITNO").ToString <> "", rs("KAYITNO").ToString, rs("SIPNO").ToString)
                xdrbaslik("BNOTARIH") = rs("TARIH").ToString
                xdrbaslik("IND") = rs("TOPLAMISKONTO").ToString
                xdrbaslik("TOP") = rs("TOPLAMBRUT").ToString
                xdrbaslik("EKVERGI") = "0"
                xdrbaslik("KDV") = rs("TOPLAMKDV").ToString
                xdrbaslik("NET") = rs("TOPLAMNET").ToString
                xdrbaslik("ISYERI") = ""
                xdrbaslik("AMBAR") = rs("DEPOKODU").ToString
                xdrbaslik("ODPLN") = rs("ODEMETIPI").ToString
                xdrbaslik("TICISLGRP") = ""
                xdrbaslik("SATICI") = rs("SATISTEMSILCISIKODU").ToString
                xdrbaslik("TASIYICIKOD") = ""
                ' The carrier code is filled from SEVKNO only when SevknoTasiyiciflag is "1";
                ' otherwise it stays "".
                If SevknoTasiyiciflag = "1" Then
                    xdrbaslik("TASIYICIKOD") = rs("SEVKNO").ToString
                End If

                xdrbaslik("ODMDRM") = ""
                xdrbaslik("IRSNO") = rs("FISNO").ToString
                xdrbaslik("SEVKHESAPKOD") = ""
                xdrbaslik("SEVKCARINO") = rs("SUBEKODU").ToString
                xdrbaslik("SEVKCARI") = rs("SUBEADI").ToString
                xdrbaslik("ISLEM") = ""
                ' Example: SEVKNO "S1" and ARACPLAKA "P1" give "DAGITICI:S1/P1".
                xdrbaslik("NOTES1") = "DAGITICI:" + rs("SEVKNO").ToString + "/" + rs("ARACPLAKA").ToString
                ' ODEMETIPI 1, 2, 4, 5 and 6 map to the payment texts below and 3 maps to "". Any
                ' other value leaves NOTES2 unassigned.
                If rs("ODEMETIPI").ToString = "1" Then
                    xdrbaslik("NOTES2") = "ÖDEME TİPİ:NAKİT"
                End If
                If rs("ODEMETIPI").ToString = "2" Then
                    xdrbaslik("NOTES2") = "ÖDEME TİPİ:K.KARTI"
                End If
                If rs("ODEMETIPI").ToString = "3" Then
                    xdrbaslik("NOTES2") = ""
                End If
                If rs("ODEMETIPI").ToString = "4" Then
                    xdrbaslik("NOTES2") = "ÖDEME TİPİ:SENET"
                End If
                If rs("ODEMETIPI").ToString = "5" Then
                    xdrbaslik("NOTES2") = "ÖDEME TİPİ:HAVALE - EFT"
                End If
                If rs("ODEMETIPI").ToString = "6" Then
                    xdrbaslik("NOTES2") = "ÖDEME TİPİ:AÇIK HESAP"
                End If
                JALVIRO.BASLIK.Rows.Add(xdrbaslik)
            Next
            ' Checked and shown as jalvirofatura's Faturaaramayukle does; this screen has no search.
            konrtoledilendata = JALVIRO.BASLIK.Copy()
            ' hatakontrol runs after the copy is taken, and the grid is bound to that copy, so
            ' edits made in GridControl1 change konrtoledilendata, not JALVIRO.BASLIK.
            hatakontrol()
            GridControl1.DataSource = konrtoledilendata
            progresKapat()
            ' The error form opens only after the progress form has closed.
            hataformuAc()
        Catch ex As Exception
            progresKapat()
            faturaxmlyolu = ""
            XtraMessageBox.Show("Fatura Yükleme Hatası." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the headers from data already parsed: it refuses if no file has been read, clears
    ''' the cancel flag and opens the progress form with yer set to "digitalfaturayukle".
    ''' </summary>
    Private Sub yenilebuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "digitalfaturayukle"
        progresAc()
    End Sub
    ''' <summary>
    ''' The menu item behaves like the refresh button; its message also appends Err.Description.
    ''' </summary>
    Private Sub yenilemenu_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilemenu.ItemClick
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı..." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "digitalfaturayukle"
        progresAc()
    End Sub

    Private Sub GridView1_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        ' A SEC change is written straight back to the focused cell, so the tick takes effect
        ' without waiting for the editor to close.
        If e.Column.FieldName = "SEC" Then GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
        ' Editing NO copies the same value into BNO on the grid row.
        If e.Column.FieldName = "NO" Then GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "BNO", e.Value)
        ' The grid row's ID equals the faturafis ID it came from, so this finds the source
        ' receipt, and NO and BNO are mirrored into it.
        Dim selectirs As DataRow() = faturafis.Select("ID = '" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID") & "'")
        For Each ros As DataRow In selectirs
            If e.Column.FieldName = "NO" Then ros("NO") = e.Value
            If e.Column.FieldName = "NO" Then ros("BNO") = e.Value

        Next
        ' Marks all pending changes in JALVIRO.BASLIK as accepted.
        JALVIRO.BASLIK.AcceptChanges()
    End Sub
    Private Sub GridView1_PopupMenuShowing(sender As Object, e As DevExpress.XtraGrid.Views.Grid.PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        Dim pos As Point
        ' The context menu opens only when the right-click lands on a row, at the click point
        ' converted to screen coordinates.
        If e.HitInfo.InRow Then

            pos = GridControl1.PointToScreen(e.Point)
            PopupMenu1.ShowPopup(pos)
        End If
    End Sub
    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Any row with a non-empty HATA is drawn in red; GridView2 below follows the same rule for
        ' line rows.
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = System.Drawing.Color.Red
        End If
    End Sub
    Private Sub GridView2_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView2.RowCellStyle
        If GridView2.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = System.Drawing.Color.Red
        End If
    End Sub
    ''' <summary>
    ''' Clicking a row and changing the selection both reload the line grid for the focused header.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        faturasatiryukle()
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        faturasatiryukle()
    End Sub
    ''' <summary>
    ''' Fills JALVIRO.SATIR with the faturasatir rows of the focused header, both its items and its
    ''' discounts, and binds it to GridControl2.
    ''' </summary>
    Public Sub faturasatiryukle()
        Try
            JALVIRO.SATIR.Clear()
            JALVIRO.SATIR.Rows.Clear()
            ' The focused row's REF is the receipt's sequence number, matched against FATREF as
            ' text. Example: REF "2" selects every line written while the second FIS was read.
            Dim selectirss As DataRow() = faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF") & "'")
            Dim xdrsatir As DataRow
            For Each rs As DataRow In selectirss
                xdrsatir = JALVIRO.SATIR.NewRow
                xdrsatir("HATA") = rs("HATA").ToString
                xdrsatir("ID") = rs("ID").ToString
                xdrsatir("REF") = rs("ID").ToString
                xdrsatir("TUR") = rs("TUR").ToString
                ' If no KALEM in the file had URUNKODU, or another column read here, the lookup
                ' throws and the Catch below shows the message.
                xdrsatir("KODU") = rs("URUNKODU").ToString
                xdrsatir("ACK") = rs("URUNADI").ToString
                xdrsatir("ACK2") = ""
                xdrsatir("MIKTAR") = rs("MIKTAR").ToString
                xdrsatir("BIRIM") = rs("BIRIM").ToString
                xdrsatir("BFIYAT") = rs("BIRIMFIYAT").ToString
                xdrsatir("YUZDE") = rs("ORAN").ToString
                xdrsatir("KDVORAN") = rs("KDV").ToString
                ' Item rows (TUR 0) take their amount from FIYAT and discount rows (TUR 2) from
                ' TUTAR; any other TUR leaves TUTAR unset.
                If rs("TUR").ToString = "0" Then
                    xdrsatir("TUTAR") = rs("FIYAT").ToString
                End If
                If rs("TUR").ToString = "2" Then
                    xdrsatir("TUTAR") = rs("TUTAR").ToString
                End If

                ' The VAT amount is always "0" here, whatever the rate in KDVORAN.
                xdrsatir("KDVTUTAR") = "0"
                xdrsatir("AMBAR") = ""
                JALVIRO.SATIR.Rows.Add(xdrsatir)
            Next
            GridControl2.DataSource = JALVIRO.SATIR
        Catch
            XtraMessageBox.Show("Fatura Yüklemede Hata Oluştu..." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

End Class
