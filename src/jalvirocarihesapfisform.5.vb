' Builds an XML export from the rows ticked in GridView1, in one of two layouts chosen by the form
' field xmlkayittip. Each export button sets xmlkayittip and then calls xmlkaydetme. That method
' checks the input, asks for a target file, stores its path in xmladi, clears yuklemeiptal and
' opens the progress form. logoxmlkaydet then sends control to carifiskaydet or
' kasanakitfiskaydet. Both write one voucher per ticked row, with line items taken from the
' carifissatirdata rows whose ID matches that row's REF. Hatakaydet keeps four separate lists of
' error texts with no duplicates.
Imports System.IO
Imports System.Text
Imports System.Xml
Imports DevExpress.XtraEditors

Partial Public Class jalvirocarihesapfisform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' With an empty grid it shows a warning and deletes nothing. Otherwise only the rows currently
    ''' selected in the view are removed, and RefreshData redraws the grid.
    ''' </summary>
    Private Sub carimenusil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusil.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If
    End Sub

    ''' <summary>
    ''' This handler and the next both choose the current-account layout, and the two kasanakit
    ''' handlers choose the cash layout. xmlkayittip must be set before xmlkaydetme, because it
    ''' decides the suggested file name and, later, which writer logoxmlkaydet runs.
    ''' </summary>
    Private Sub xmlkaydetbuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        xmlkayittip = "carinakit"
        xmlkaydetme()
    End Sub

    Private Sub carimenulogoxmlkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenulogoxmlkaydet.ItemClick
        xmlkayittip = "carinakit"
        xmlkaydetme()
    End Sub

    Private Sub kasanakitbuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles kasanakitbuton.ItemClick
        xmlkayittip = "kasanakit"
        xmlkaydetme()
    End Sub

    Private Sub menukasanakitxml_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles menukasanakitxml.ItemClick
        xmlkayittip = "kasanakit"
        xmlkaydetme()
    End Sub

    ''' <summary>
    ''' Checks three things in order: a source file has been loaded, the grid has rows, and at least
    ''' one row is ticked. Any failed check shows a message and returns before the save dialog
    ''' opens.
    ''' </summary>
    Sub xmlkaydetme()
        ' An empty carifisxmlyolu means no source XML has been loaded yet, so there is nothing to
        ' export.
        If carifisxmlyolu = "" Then
            XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The loop does not stop at the first match; a single row whose SEC cell equals "1" is
        ' enough to set the flag.
        Dim fissec As Integer = 0
        For ax As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(ax, "SEC") = "1" Then
                fissec = 1
            End If
        Next
        If fissec = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim layoutyolu As String = ""
        ' On first use the remembered-folder file may not exist. The exception is swallowed, so
        ' the dialog simply opens at its default location.
        Try
            layoutyolu = System.IO.File.ReadAllText(Application.StartupPath & "\liste\jalvirocarifissavepath.xml", Encoding.Default)
            SaveFileDialog1.InitialDirectory = layoutyolu
        Catch
        End Try

        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' Day, month, hour and minute are zero-padded to two digits, so day 5 becomes "05". The
        ' "00" format is only a minimum width, so the year keeps all its digits. The suffix in
        ' brackets tells the two layouts apart; any other xmlkayittip leaves the file name
        ' unchanged.
        If xmlkayittip = "carinakit" Then
            SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " " & "(Cari Hesap Fişleri)"
        ElseIf xmlkayittip = "kasanakit" Then
            SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " " & "(Kasa Fişleri)"
        End If
        ' If the dialog is cancelled, the method returns and xmladi keeps its previous value.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        If xmladi = "" Then Exit Sub
        ' The chosen file's folder is saved back to the same settings file, so the next export
        ' opens there. Write failures are ignored.
        layoutyolu = System.IO.Path.GetDirectoryName(xmladi)
        Try
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\jalvirocarifissavepath.xml", layoutyolu, Encoding.Default)
        Catch
        End Try

        ' Cleared so that a cancel from an earlier run does not stop the writer loops on their
        ' first row. Those loops check this flag on every row.
        yuklemeiptal = False
        ' yer is set before progresAc so the progress form knows which job it is running.
        progresformu.yer = "jalviroxmlyap"
        progresAc()

    End Sub

    ''' <summary>
    ''' Only the two known xmlkayittip values do anything; any other value writes no file.
    ''' </summary>
    Sub logoxmlkaydet()
        If xmlkayittip = "carinakit" Then
            carifiskaydet()
        End If
        If xmlkayittip = "kasanakit" Then
            kasanakitfiskaydet()
        End If
    End Sub

    ''' <summary>
    ''' Writes an ARP_VOUCHERS root with one ARP_VOUCHER per ticked row. The progress maximum is
    ''' DataRowCount - 1, matching the loop index range 0 to N-1. Progress advances on every row,
    ''' ticked or not.
    ''' </summary>
    Sub carifiskaydet()
        Dim progdeger As String = "Xml Oluşturuluyor."
        progresTex(progdeger)
        Dim xmdeger As Integer = GridView1.DataRowCount - 1
        progresMax(xmdeger)

        Dim writer As XmlTextWriter = Nothing
        Try
            writer = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
            writer.WriteStartDocument(True)
            writer.Formatting = Formatting.Indented
            writer.Indentation = 2
            writer.WriteStartElement("ARP_VOUCHERS")

            For ax As Integer = 0 To GridView1.DataRowCount - 1
                ' Lets pending UI messages run during the loop, so the progress form stays
                ' responsive and yuklemeiptal can change between rows.
                Application.DoEvents()
                progresValue(ax)
                ' On cancel the writer is closed and the sub returns before the success message and
                ' before the number file is written.
                If yuklemeiptal = True Then
                    writer.Close()
                    progresKapat()
                    Exit Sub
                End If

                If GridView1.GetRowCellValue(ax, "SEC") = "1" Then
                    writer.WriteStartElement("ARP_VOUCHER")
                    writer.WriteAttributeString("DBOP", "INS")

                    ' When fisnoOtoflag is "1", "~" is written in place of the grid's FISNO. The
                    ' same choice is repeated for each line's TRANNO below.
                    If fisnoOtoflag = "1" Then
                        writer.WriteElementString("NUMBER", "~")
                    Else
                        writer.WriteElementString("NUMBER", GridView1.GetRowCellValue(ax, "FISNO"))
                    End If

                    writer.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(ax, "TARIH")))
                    ' TIP goes through CInt, so a TIP that is not numeric raises an exception. The
                    ' whole export then jumps to the Catch block.
                    writer.WriteElementString("TYPE", CInt(GridView1.GetRowCellValue(ax, "TIP")))
                    If fisozkod <> "" Then
                        writer.WriteElementString("AUXIL_CODE", fisozkod)
                    End If
                    If fisyetkod <> "" Then
                        writer.WriteElementString("AUTH_CODE", fisyetkod)
                    End If
                    ' With fisisyeriflag "1", the division comes from each row's ISYERI cell.
                    ' Otherwise the single form-level fisisyeri is used for every voucher. In both
                    ' cases the element is left out when the value is empty.
                    If fisisyeriflag = "1" Then
                        If GridView1.GetRowCellValue(ax, "ISYERI") <> "" Then
                            writer.WriteElementString("DIVISION", GridView1.GetRowCellValue(ax, "ISYERI"))
                        End If
                    Else
                        If fisisyeri <> "" Then
                            writer.WriteElementString("DIVISION", fisisyeri)
                        End If
                    End If

                    writer.WriteElementString("NOTES1", GridView1.GetRowCellValue(ax, "GENACK"))
                    writer.WriteElementString("CREATED_BY", "1")
                    ' The creation date and time fields come from the current clock, not from the
                    ' voucher's TARIH.
                    writer.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                    writer.WriteElementString("HOUR_CREATED", Hour(Now))
                    writer.WriteElementString("MIN_CREATED", Minute(Now))
                    writer.WriteElementString("SEC_CREATED", Second(Now))
                    writer.WriteStartElement("TRANSACTIONS")
                    ' Every carifissatirdata row whose ID equals this grid row's REF becomes a
                    ' TRANSACTION. If none match, an empty TRANSACTIONS element is written.
                    Dim drfis() As DataRow = carifissatirdata.Select("ID='" & GridView1.GetRowCellValue(ax, "REF") & "'")
                    For Each dr As DataRow In drfis
                        writer.WriteStartElement("TRANSACTION")
                        writer.WriteElementString("ARP_CODE", dr("CARIKODU").ToString)
                        If fisnoOtoflag = "1" Then
                            writer.WriteElementString("TRANNO", "~")
                        Else
                            writer.WriteElementString("TRANNO", GridView1.GetRowCellValue(ax, "FISNO"))
                        End If
                        writer.WriteElementString("DOC_NUMBER", dr("MAKBUZNO").ToString)
                        ' A line whose TIP is "01" is written as CREDIT; every other value is
                        ' written as DEBIT. TUTAR is written unchanged either way, and again as
                        ' TC_AMOUNT with a rate of 1.
                        If dr("TIP").ToString = "01" Then
                            writer.WriteElementString("CREDIT", dr("TUTAR").ToString)
                        Else
                            writer.WriteElementString("DEBIT", dr("TUTAR").ToString)
                        End If
                        writer.WriteElementString("TC_XRATE", "1")
                        writer.WriteElementString("TC_AMOUNT", dr("TUTAR").ToString)
                        ' MONTH and YEAR come from the current clock, not from the voucher date.
                        writer.WriteElementString("MONTH", Month(Now))
                        writer.WriteElementString("YEAR", Year(Now))
                        If dr("STKODU").ToString <> "" Then
                            writer.WriteElementString("SALESMAN_CODE", dr("STKODU").ToString)
                        End If
                        writer.WriteElementString("DISTRIBUTION_TYPE_FNO", "0")

                        ' The choice depends on the voucher's TIP, not the line's. For TIP "45",
                        ' AFFECT_RISK is 0 with no bank code. For "70" to "73", AFFECT_RISK is 0
                        ' plus BANKACC_CODE from BNKHSPKOD; for example, "71" gives AFFECT_RISK 0
                        ' and the line's bank account code. Any other type gives AFFECT_RISK 1.
                        If GridView1.GetRowCellValue(ax, "TIP") = "45" Then
                            writer.WriteElementString("AFFECT_RISK", "0")
                        ElseIf GridView1.GetRowCellValue(ax, "TIP") = "70" Then
                            writer.WriteElementString("AFFECT_RISK", "0")
                            writer.WriteElementString("BANKACC_CODE", dr("BNKHSPKOD").ToString)
                        ElseIf GridView1.GetRowCellValue(ax, "TIP") = "71" Then
                            writer.WriteElementString("AFFECT_RISK", "0")
                            writer.WriteElementString("BANKACC_CODE", dr("BNKHSPKOD").ToString)
                        ElseIf GridView1.GetRowCellValue(ax, "TIP") = "72" Then
                            writer.WriteElementString("AFFECT_RISK", "0")
                            writer.WriteElementString("BANKACC_CODE", dr("BNKHSPKOD").ToString)
                        ElseIf GridView1.GetRowCellValue(ax, "TIP") = "73" Then
                            writer.WriteElementString("AFFECT_RISK", "0")
                            writer.WriteElementString("BANKACC_CODE", dr("BNKHSPKOD").ToString)
                        Else
                            writer.WriteElementString("AFFECT_RISK", "1")
                        End If

                        writer.WriteEndElement()
                    Next
                    ' Closes TRANSACTIONS. TIME and a voucher-level AFFECT_RISK of 0 come after
                    ' the lines, and then ARP_VOUCHER is closed.
                    writer.WriteEndElement()
                    writer.WriteElementString("TIME", saathesaplama(GridView1.GetRowCellValue(ax, "TARIH")))
                    writer.WriteElementString("AFFECT_RISK", "0")
                    writer.WriteEndElement()
                End If
            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
            progresKapat()
            ' Saves ntfisnobul to a file in the startup folder. This only runs after a complete
            ' write; a cancel or an exception skips it.
            System.IO.File.WriteAllText(Application.StartupPath & "\jalvirocarifisno", ntfisnobul, Encoding.Default)  '-- Dosyayı yarat ve yaz.
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
        Catch
            If writer IsNot Nothing Then writer.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same loop, cancel check and error handling as carifiskaydet, but writes an
    ''' SD_TRANSACTIONS root with one SD_TRANSACTION per ticked row. Each has TYPE 11 and SD_CODE
    ''' from kasakodu, and its lines sit under ATTACHMENT_ARP. NUMBER is always FISNO here, because
    ''' fisnoOtoflag is not read. Amounts come from ALACAK.
    ''' </summary>
    Sub kasanakitfiskaydet()
        Dim progdeger As String = "Xml Oluşturuluyor."
        progresTex(progdeger)
        Dim xmdeger As Integer = GridView1.DataRowCount - 1
        progresMax(xmdeger)

        Dim writer As XmlTextWriter = Nothing
        Try
            writer = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
            writer.WriteStartDocument(True)
            writer.Formatting = Formatting.Indented
            writer.Indentation = 2
            writer.WriteStartElement("SD_TRANSACTIONS")

            For ax As Integer = 0 To GridView1.DataRowCount - 1
                Application.DoEvents()
                progresValue(ax)
                If yuklemeiptal = True Then
                    writer.Close()
                    progresKapat()
                    Exit Sub
                End If

                If GridView1.GetRowCellValue(ax, "SEC") = "1" Then
                    writer.WriteStartElement("SD_TRANSACTION")
                    writer.WriteAttributeString("DBOP", "INS")
                    writer.WriteElementString("TYPE", "11")
                    writer.WriteElementString("SD_CODE", kasakodu)
                    ' The two cross fields are always written as empty elements rather than left
                    ' out.
                    writer.WriteElementString("SD_CODE_CROSS", "")
                    writer.WriteElementString("SD_NUMBER_CROSS", "")
                    writer.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(ax, "TARIH")))
                    ' HOUR and MINUTE come from the current clock, while DATE comes from the row's
                    ' TARIH.
                    writer.WriteElementString("HOUR", Now.Hour)
                    writer.WriteElementString("MINUTE", Now.Minute)
                    If fisozkod <> "" Then
                        writer.WriteElementString("AUXIL_CODE", fisozkod)
                    End If
                    If fisyetkod <> "" Then
                        writer.WriteElementString("AUTH_CODE", fisyetkod)
                    End If
                    writer.WriteElementString("NUMBER", GridView1.GetRowCellValue(ax, "FISNO"))
                    writer.WriteElementString("MASTER_TITLE", GridView1.GetRowCellValue(ax, "GENACK"))
                    writer.WriteElementString("DESCRIPTION", GridView1.GetRowCellValue(ax, "GENACK"))
                    writer.WriteElementString("AMOUNT", GridView1.GetRowCellValue(ax, "ALACAK"))
                    writer.WriteElementString("TC_AMOUNT", GridView1.GetRowCellValue(ax, "ALACAK"))
                    writer.WriteElementString("CREATED_BY", "1")
                    writer.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                    writer.WriteElementString("HOUR_CREATED", Hour(Now))
                    writer.WriteElementString("MIN_CREATED", Minute(Now))
                    writer.WriteElementString("SEC_CREATED", Second(Now))
                    ' Unlike carifiskaydet, the division always comes from the row's ISYERI cell;
                    ' fisisyeriflag and fisisyeri are not consulted.
                    If GridView1.GetRowCellValue(ax, "ISYERI") <> "" Then
                        writer.WriteElementString("DIVISION", GridView1.GetRowCellValue(ax, "ISYERI"))
                    End If
                    writer.WriteStartElement("ATTACHMENT_ARP")
                    ' Same REF-to-ID lookup as carifiskaydet. Every matched line is written as
                    ' CREDIT with TUTAR, and its DESCRIPTION is the line's UNVAN.
                    Dim drfis() As DataRow = carifissatirdata.Select("ID='" & GridView1.GetRowCellValue(ax, "REF") & "'")
                    For Each dr As DataRow In drfis
                        writer.WriteStartElement("TRANSACTION")
                        writer.WriteElementString("ARP_CODE", dr("CARIKODU").ToString)
                        If fisozkod <> "" Then
                            writer.WriteElementString("AUXIL_CODE", fisozkod)
                        End If
                        writer.WriteElementString("TRANNO", GridView1.GetRowCellValue(ax, "FISNO"))
                        writer.WriteElementString("DESCRIPTION", dr("UNVAN").ToString)
                        writer.WriteElementString("CREDIT", dr("TUTAR").ToString)
                        writer.WriteElementString("TC_AMOUNT", dr("TUTAR").ToString)
                        writer.WriteElementString("MONTH", Month(Now))
                        writer.WriteElementString("YEAR", Year(Now))
                        If dr("STKODU").ToString <> "" Then
                            writer.WriteElementString("SALESMAN_CODE", dr("STKODU").ToString)
                        End If
                        writer.WriteEndElement()
                    Next
                    ' The first call closes ATTACHMENT_ARP and the second closes SD_TRANSACTION.
                    ' The order must mirror the start calls, or the elements nest wrongly.
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                End If

            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
            progresKapat()
            ' As in carifiskaydet, the number file is written only after the XML is complete.
            System.IO.File.WriteAllText(Application.StartupPath & "\jalvirocarifisno", ntfisnobul, Encoding.Default)  '-- Dosyayı yarat ve yaz.
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
        Catch
            If writer IsNot Nothing Then writer.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Picks which of the four error lists Hatakaydet adds to.
    ''' </summary>
    Public Enum CarifisHatayeri
        CARIHATA = 1
        ISYERI = 2
        SATEL = 3
        BANKA = 4
    End Enum
    ''' <summary>
    ''' When Temizle is True, all four lists are emptied and the other arguments are ignored.
    ''' Otherwise hata is added to the list chosen by Hatayerleri, but only if it is not already
    ''' there, so each list holds distinct texts. A Hatayerleri value outside 1 to 4 adds nothing.
    ''' Any exception is shown in a message box and not raised again.
    ''' </summary>
    Public Sub Hatakaydet(ByVal Temizle As Boolean, ByVal Hatayerleri As CarifisHatayeri, ByVal hata As String)
        Try
            If Temizle = True Then
                jalviroCARIFISCARIHATALIST.Clear()
                jalviroCARIFISISYERIHATALIST.Clear()
                jalviroCARIFISSATELHATALIST.Clear()
                jalviroCARIFISBANKAHATALIST.Clear()
            Else
                If Hatayerleri = CarifisHatayeri.CARIHATA Then
                    If jalviroCARIFISCARIHATALIST.Contains(hata) = False Then jalviroCARIFISCARIHATALIST.Add(hata)
                End If
                If Hatayerleri = CarifisHatayeri.ISYERI Then
                    If jalviroCARIFISISYERIHATALIST.Contains(hata) = False Then jalviroCARIFISISYERIHATALIST.Add(hata)
                End If
                If Hatayerleri = CarifisHatayeri.SATEL Then
                    If jalviroCARIFISSATELHATALIST.Contains(hata) = False Then jalviroCARIFISSATELHATALIST.Add(hata)
                End If
                If Hatayerleri = CarifisHatayeri.BANKA Then
                    If jalviroCARIFISBANKAHATALIST.Contains(hata) = False Then jalviroCARIFISBANKAHATALIST.Add(hata)
                End If
            End If
        Catch
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

End Class
