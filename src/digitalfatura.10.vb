' Reads the invoice XML file at faturaxmlyolu, turns its customer and product records into two
' import XML files written beside xmladi, loads invoice settings from a per-firm INI file, and
' opens the invoice error dialog. Both XML builders parse the source the same way, writing only
' records whose codes appear in xmlcarilist or xmlstoklist. While they run they report to the
' shared progress helpers and poll yuklemeiptal for cancellation. stokxmlolustur writes
' birimsetkodu, which only faturaayaroku assigns, so the settings must be loaded before stock
' cards are written.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports SQLite.NET
Imports DevExpress.XtraGrid.Columns

Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Builds the customer-card file: flattens every MUSTERI element into a DataTable, then writes
    ''' one AR_AP element per matching row for each code in xmlcarilist, in list order.
    ''' </summary>
    Public Sub carixmlolustur()
        If xmlcarilist.Count = 0 Then Exit Sub
        Dim xmltable As New DataTable
        xmltable.Rows.Clear()
        xmltable.Columns.Clear()
        xmltable.Columns.Add("ID", Type.GetType("System.String"))
        Dim xml_table_ As DataRow
        Dim id_inc As Integer = 0
        Dim doc As New Xml.XmlDocument
        ' The file's first line is read separately so the Replace below can swap it for the XML
        ' resource text plus an opening RSTFATURA tag. Every occurrence of that exact line is
        ' replaced, not just the first. These reads and LoadXml sit outside the Try, so read or
        ' parse errors reach the caller.
        Dim ilksatir As String = File.ReadLines(faturaxmlyolu, System.Text.Encoding.Default).First()
        Dim xmlstr As String = File.ReadAllText(faturaxmlyolu, System.Text.Encoding.Default)
        xmlstr = Replace(xmlstr, ilksatir, My.Resources.XML.ToString & vbNewLine & "<RSTFATURA>")
        ' Closing the added root turns the MUSTERILER and URUNLER sections into children of one
        ' document element, which LoadXml needs.
        xmlstr = xmlstr + "</RSTFATURA>"
        doc.LoadXml(xmlstr)
        ' Each MUSTERI becomes one row with a running ID. Columns are added the first time a child
        ' element name is seen, so a customer lacking a field keeps DBNull there, and ToString
        ' later writes it as an empty string.
        For Each A As Xml.XmlElement In doc.SelectNodes("//RSTFATURA//MUSTERILER//MUSTERI")

            id_inc += 1
            xml_table_ = xmltable.NewRow
            xml_table_("ID") = id_inc
            xmltable.Rows.Add(xml_table_)
            For Each xn As Xml.XmlNode In A.ChildNodes

                If Not xmltable.Columns.Contains(xn.Name) Then

                    xmltable.Columns.Add(xn.Name, Type.GetType("System.String"))

                End If
                ' Writes into the row just added. If one MUSTERI repeats a child element name, the
                ' last value wins.
                xmltable.Rows(xmltable.Rows.Count - 1)(xn.Name) = Trim(xn.InnerText)
            Next

        Next
        Dim xmlWrite As Xml.XmlTextWriter = Nothing
        Try
            ' Drops the last four characters of xmladi and appends a suffix, e.g.
            ' "D:\in\fatura.xml" becomes "D:\in\fatura_CariKartlar.xml". The file is written in
            ' the system default encoding.
            xmlWrite = New Xml.XmlTextWriter(Mid(xmladi, 1, Len(xmladi) - 4) & "_CariKartlar.xml", System.Text.Encoding.Default)
            xmlWrite.WriteStartDocument(True)
            xmlWrite.Formatting = Xml.Formatting.Indented
            xmlWrite.Indentation = 2
            xmlWrite.WriteStartElement("AR_APS")
            progresTex("Cari Xml Dosyası Hazırlanıyor...")
            ' The maximum is Count - 1 so it matches the loop's last index i. A single code gives
            ' a maximum of 0.
            progresMax(xmlcarilist.Count - 1)

            For i = 0 To xmlcarilist.Count - 1
                ' DoEvents lets the form handle clicks during the loop, which is how yuklemeiptal
                ' can change between iterations.
                Application.DoEvents()
                progresValue(i)
                ' On cancel, the writer is closed with AR_APS still open, so the output file stops
                ' wherever the loop was.
                If yuklemeiptal = True Then
                    xmlWrite.Close()
                    progresKapat()
                    Exit Sub
                End If
                Dim dataview() As DataRow
                ' Single quotes are doubled for the DataTable filter syntax, e.g. code O'NEIL
                ' becomes 'O''NEIL'. If no MUSTERI had a KODU child, the column does not exist, so
                ' Select throws and the Catch below shows the error. The same happens when a field
                ' read below has no column.
                dataview = xmltable.Select("KODU = '" & Replace(xmlcarilist.Item(i).ToString, "'", "''") & "'")
                ' A code with no matching row writes nothing. A code matched by several MUSTERI
                ' rows, or listed twice, writes one element per match.
                For Each rows_ In dataview

                    xmlWrite.WriteStartElement("AR_AP")
                    xmlWrite.WriteAttributeString("DBOP", "INS")
                    xmlWrite.WriteElementString("ACCOUNT_TYPE", "3")
                    xmlWrite.WriteElementString("CODE", rows_("KODU").ToString)
                    xmlWrite.WriteElementString("TITLE", rows_("ADI").ToString)
                    xmlWrite.WriteElementString("AUXIL_CODE", "")
                    xmlWrite.WriteElementString("AUTH_CODE", "")
                    xmlWrite.WriteElementString("ADDRESS1", rows_("ADRESI").ToString)
                    xmlWrite.WriteElementString("ADDRESS2", "")
                    xmlWrite.WriteElementString("DISTRICT", rows_("ILCE").ToString)
                    xmlWrite.WriteElementString("TOWN", "")
                    xmlWrite.WriteElementString("CITY", rows_("IL").ToString)
                    xmlWrite.WriteElementString("COUNTRY", "")
                    xmlWrite.WriteElementString("TELEPHONE1", rows_("TELEFON").ToString)
                    xmlWrite.WriteElementString("FAX", rows_("FAKS").ToString)
                    xmlWrite.WriteElementString("POSTAL_CODE", rows_("POSTAKODU").ToString)
                    xmlWrite.WriteElementString("TAX_OFFICE", rows_("VERGIDAIRESI").ToString)
                    ' VERGINO fills both TAX_OFFICE_CODE here and TCKNO below.
                    xmlWrite.WriteElementString("TAX_OFFICE_CODE", rows_("VERGINO").ToString)
                    xmlWrite.WriteElementString("CONTACT", rows_("ILGILI").ToString)
                    xmlWrite.WriteElementString("CREATED_BY", "1")
                    ' Now is read separately for each time part, so a write that crosses a second
                    ' or minute boundary can store parts from different moments.
                    xmlWrite.WriteElementString("DATE_CREATED", tarihduzelt(CStr(Now)))
                    xmlWrite.WriteElementString("HOUR_CREATED", CStr(Hour(Now)))
                    xmlWrite.WriteElementString("MIN_CREATED", CStr(Minute(Now)))
                    xmlWrite.WriteElementString("SEC_CREATED", CStr(Second(Now)))
                    xmlWrite.WriteElementString("TCKNO", rows_("VERGINO").ToString)
                    xmlWrite.WriteEndElement()

                Next

            Next
            xmlWrite.WriteEndElement()
            xmlWrite.WriteEndDocument()
            xmlWrite.Close()
        Catch
            If xmlWrite IsNot Nothing Then xmlWrite.Close()
            progresKapat()
            XtraMessageBox.Show("Cari Kartlar Xml Dosyası Oluşturma Hatası" & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the stock-card file the same way from URUN elements and xmlstoklist, writing one ITEM
    ''' element per matching row.
    ''' </summary>
    Public Sub stokxmlolustur()
        If xmlstoklist.Count = 0 Then Exit Sub
        Dim xmltable As New DataTable
        xmltable.Rows.Clear()
        xmltable.Columns.Clear()
        xmltable.Columns.Add("ID", Type.GetType("System.String"))
        Dim xml_table_ As DataRow
        Dim id_inc As Integer = 0
        Dim doc As New Xml.XmlDocument
        Dim ilksatir As String = File.ReadLines(faturaxmlyolu, System.Text.Encoding.Default).First()
        Dim xmlstr As String = File.ReadAllText(faturaxmlyolu, System.Text.Encoding.Default)
        xmlstr = Replace(xmlstr, ilksatir, My.Resources.XML.ToString & vbNewLine & "<RSTFATURA>")
        xmlstr = xmlstr + "</RSTFATURA>"
        doc.LoadXml(xmlstr)
        ' Each URUN becomes a row. Columns grow as child names appear, exactly as in the customer
        ' pass.
        For Each A As Xml.XmlElement In doc.SelectNodes("//RSTFATURA//URUNLER//URUN")

            id_inc += 1
            xml_table_ = xmltable.NewRow
            xml_table_("ID") = id_inc
            xmltable.Rows.Add(xml_table_)
            For Each xn As Xml.XmlNode In A.ChildNodes

                If Not xmltable.Columns.Contains(xn.Name) Then

                    xmltable.Columns.Add(xn.Name, Type.GetType("System.String"))

                End If
                xmltable.Rows(xmltable.Rows.Count - 1)(xn.Name) = Trim(xn.InnerText)
            Next

        Next
        Dim xmlWrite As Xml.XmlTextWriter = Nothing
        Try
            ' Same four-character strip of xmladi, with the stock suffix appended.
            xmlWrite = New Xml.XmlTextWriter(Mid(xmladi, 1, Len(xmladi) - 4) & "_StokKartları.xml", System.Text.Encoding.Default)
            xmlWrite.WriteStartDocument(True)
            xmlWrite.Formatting = Xml.Formatting.Indented
            xmlWrite.Indentation = 2
            xmlWrite.WriteStartElement("ITEMS")
            progresTex("Stok Xml Dosyası Hazırlanıyor...")
            progresMax(xmlstoklist.Count - 1)

            For i = 0 To xmlstoklist.Count - 1
                Application.DoEvents()
                progresValue(i)
                If yuklemeiptal = True Then
                    xmlWrite.Close()
                    progresKapat()
                    Exit Sub
                End If
                Dim dataview() As DataRow
                ' Same quote escaping and missing-column behaviour as the customer filter.
                dataview = xmltable.Select("KODU = '" & Replace(xmlstoklist.Item(i).ToString, "'", "''") & "'")
                For Each rows_ In dataview
                    xmlWrite.WriteStartElement("ITEM")
                    xmlWrite.WriteAttributeString("DBOP", "INS")
                    xmlWrite.WriteElementString("CARD_TYPE", "1")
                    xmlWrite.WriteElementString("CODE", rows_("KODU").ToString)
                    xmlWrite.WriteElementString("NAME", rows_("ADI").ToString)
                    xmlWrite.WriteElementString("VAT", rows_("KDV").ToString)
                    ' The unit set code comes from the settings file, not from the invoice. It
                    ' stays at whatever faturaayaroku last assigned.
                    xmlWrite.WriteElementString("UNITSET_CODE", birimsetkodu)
                    xmlWrite.WriteElementString("CREATED_BY", "1")
                    xmlWrite.WriteElementString("DATE_CREATED", tarihduzelt(CStr(Now)))
                    xmlWrite.WriteElementString("HOUR_CREATED", CStr(Hour(Now)))
                    xmlWrite.WriteElementString("MIN_CREATED", CStr(Minute(Now)))
                    xmlWrite.WriteElementString("SEC_CREATED", CStr(Second(Now)))
                    xmlWrite.WriteEndElement()
                Next

            Next
            xmlWrite.WriteEndElement()
            xmlWrite.WriteEndDocument()
            xmlWrite.Close()
            ' Here the progress display is closed on success as well as on error and cancel.
            progresKapat()
        Catch
            If xmlWrite IsNot Nothing Then xmlWrite.Close()
            progresKapat()
            XtraMessageBox.Show("Stok Kartları Xml Dosyası Oluşturma Hatası" & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BarLargeButtonItem2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        ' Does nothing until an invoice file path has been set.
        If faturaxmlyolu = "" Then Exit Sub
        ' Clears a previous cancel before the progress form opens; a leftover True would stop the
        ' XML loops on their first iteration.
        yuklemeiptal = False
        progresformu.yer = "digitalfaturayukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Resets the main settings to defaults, then overrides them from the firm's INI file when it
    ''' exists. The file name is Rstfirma joined directly to "digitalFatSetting" in the startup
    ''' folder.
    ''' </summary>
    Public Sub faturaayaroku()
        postvalue = "246"
        Fatozkod = ""
        FatyetKod = ""
        Fatisyeri = ""
        Fatambar = ""
        Fatdokizno = ""

        ' With no settings file, only the six values above are reset. birimsetkodu, the flags and
        ' faturaturliste keep their earlier values.
        If File.Exists(Application.StartupPath & "\" & Rstfirma & "digitalFatSetting") = False Then Exit Sub

        ' These five reads are outside any Try, so a failure here propagates. The flag reads below
        ' fall back to "0" on error.
        postvalue = CStr(ReadINI("FatSetting", "PostFlag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Fatozkod = CStr(ReadINI("FatSetting", "Ozkod", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        FatyetKod = CStr(ReadINI("FatSetting", "Yetkod", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Fatdokizno = CStr(ReadINI("FatSetting", "DokizNo", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        birimsetkodu = CStr(ReadINI("FatSetting", "birimsetkodu", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Try

            fattakip = CStr(ReadINI("FatSetting", "Fattakip", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            fattakip = "0"
        End Try
        Try

            lgvarsec = CStr(ReadINI("FatSetting", "LgVarSecflag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            lgvarsec = "0"
        End Try
        Try
            Dim spll As Integer
            ' Only the text before the first comma is kept and must parse as an integer, e.g.
            ' "3,Merkez" gives "3". Empty or non-numeric text gives "".
            spll = CInt(Split(CStr(ReadINI("FatSetting", "Isyeri", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")), ",")(0))

            Fatisyeri = CStr(spll)
        Catch
            Fatisyeri = ""
        End Try
        Try
            Dim spll As Integer
            ' Same rule as Isyeri, applied to the Ambar value.
            spll = CInt(Split(CStr(ReadINI("FatSetting", "Ambar", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")), ",")(0))
            Fatambar = CStr(spll)
        Catch
            Fatambar = ""
        End Try
        Try
            isyeriflag = CStr(ReadINI("FatSetting", "Isyrflag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            isyeriflag = "0"
        End Try
        Try
            ambarflag = CStr(ReadINI("FatSetting", "Ambflag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            ambarflag = "0"
        End Try

        Try

            ticislmflag = CStr(ReadINI("FatSetting", "Tcrislmflag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            ticislmflag = "0"
        End Try
        Try

            odmplnflag = CStr(ReadINI("FatSetting", "OdmPlnflag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch

            odmplnflag = "0"
        End Try
        Try

            satelflag = CStr(ReadINI("FatSetting", "Satelflag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            satelflag = "0"
        End Try
        Try
            SevknoTasiyiciflag = CStr(ReadINI("FatSetting", "SevknoTasiyiciflag", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            SevknoTasiyiciflag = "0"
        End Try
        ' Only keys 1 to 10, 12, 13, 14, 21 and 26 are read; other indexes are left unchanged. If
        ' one read fails, entries already read keep their new values and the user is told to enter
        ' the type settings.
        Try
            faturaturliste(1) = CStr(ReadINI("FatTur", "1", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(2) = CStr(ReadINI("FatTur", "2", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(3) = CStr(ReadINI("FatTur", "3", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(4) = CStr(ReadINI("FatTur", "4", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(5) = CStr(ReadINI("FatTur", "5", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(6) = CStr(ReadINI("FatTur", "6", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(7) = CStr(ReadINI("FatTur", "7", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(8) = CStr(ReadINI("FatTur", "8", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(9) = CStr(ReadINI("FatTur", "9", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(10) = CStr(ReadINI("FatTur", "10", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(12) = CStr(ReadINI("FatTur", "12", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(13) = CStr(ReadINI("FatTur", "13", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(14) = CStr(ReadINI("FatTur", "14", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(21) = CStr(ReadINI("FatTur", "21", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
            faturaturliste(26) = CStr(ReadINI("FatTur", "26", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting"))
        Catch
            XtraMessageBox.Show("Fatura Türleri Yüklenemedi.Seçeneklerden Fatura Tür Ayar Bilgilerini Giriniz", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuAc()
    End Sub
    ''' <summary>
    ''' Collects the third "&lt;1&gt;"-separated field of every entry in the error lists. The dialog
    ''' opens only if some of that text is non-empty.
    ''' </summary>
    Public Sub hataformuAc()
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim kontrolstr As String = ""
        For j As Integer = 0 To jalviroFATKONHATALIST.Count - 1
            ' Each entry needs at least two "<1>" separators; with fewer, index 2 is out of range.
            ' There is no Try here, so that error is not caught.
            kontrolstr += Split(jalviroFATKONHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroCARIHATALIST.Count - 1
            kontrolstr += Split(jalviroCARIHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroODMPLANHATALIST.Count - 1
            kontrolstr += Split(jalviroODMPLANHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroTICISLGRPHATALIST.Count - 1
            kontrolstr += Split(jalviroTICISLGRPHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroSATELHATALIST.Count - 1
            kontrolstr += Split(jalviroSATELHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroMLZHATALIST.Count - 1
            kontrolstr += Split(jalviroMLZHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroSATIRAMBARHATALIST.Count - 1
            kontrolstr += Split(jalviroSATIRAMBARHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroBIRIMSETHATALIST.Count - 1
            kontrolstr += Split(jalviroBIRIMSETHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroBIRIMHATALIST.Count - 1
            kontrolstr += Split(jalviroBIRIMHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroISYERIHATALIST.Count - 1
            kontrolstr += Split(jalviroISYERIHATALIST(j), "<1>")(2)

        Next
        For j As Integer = 0 To jalviroAMBARHATALIST.Count - 1
            kontrolstr += Split(jalviroAMBARHATALIST(j), "<1>")(2)

        Next
        ' Lists whose entries all have an empty third field count as no errors.
        If kontrolstr = "" Then
            XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub

        Else

            ' The selected ID is cleared here, while the grid button below sets it to the focused
            ' row before opening the same dialog.
            jalvirofatselectid = ""
            jalvirofaturahalariform.ShowDialog()
            ' Disposed right after the modal dialog closes, so each call shows a fresh instance of
            ' the form's state.
            jalvirofaturahalariform.Dispose()
        End If
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' The empty-grid check keeps FocusedRowHandle from pointing at no data row when the ID is
        ' read.
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The focused row's ID cell, converted to text, tells the error dialog which invoice to
        ' show.
        jalvirofatselectid = CStr(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID"))
        jalvirofaturahalariform.ShowDialog()
        jalvirofaturahalariform.Dispose()
    End Sub

End Class
