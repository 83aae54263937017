' Handles the menu actions of a voucher grid: marking rows, printing, deleting, showing collected
' errors and exporting marked vouchers to an ARP_VOUCHERS XML file. Errors are recorded through
' Hatakaydet into four shared lists in degiskenler, and hataformuac later reads those lists to
' decide whether to open the error dialog. Export runs in two stages. First, xmlkaydetme validates
' the grid, asks for a target file, stores it in xmladi and opens the progress form. Then
' logoxmlkaydet writes the file from GridView1 and carifissatirdata, polling yuklemeiptal for
' cancellation. hataformuac and xmlkaydetme both refuse to run until carifisxmlyolu is set.
Imports System.IO
Imports System.Xml
Imports DevExpress.XtraEditors

Partial Public Class jgcarifisform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Selects which of the four degiskenler error lists Hatakaydet adds to; a value outside 1–4
    ''' matches no branch and is ignored.
    ''' </summary>
    Enum CarifisHatayeri As Integer
        CARIHATA = 1
        ISYERI = 2
        SATEL = 3
        BANKA = 4
    End Enum
    ''' <summary>
    ''' Joins the third "&lt;1&gt;"-separated field of every entry in the four error lists; the text
    ''' only decides whether any error exists. Each entry must split into at least three fields, or
    ''' hata(2) throws.
    ''' </summary>
    Public Sub hataformuac()
        If carifisxmlyolu = "" Then
            XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim hatayazi As String = ""
        For t As Integer = 0 To degiskenler.CARIFISCARIHATALIST.Count - 1
            Dim hata() As String = Split(degiskenler.CARIFISCARIHATALIST(t), "<1>")
            hatayazi = hatayazi & hata(2) & vbNewLine
        Next
        For k As Integer = 0 To degiskenler.CARIFISISYERIHATALIST.Count - 1
            Dim hata() As String = Split(degiskenler.CARIFISISYERIHATALIST(k), "<1>")
            hatayazi = hatayazi & hata(2) & vbNewLine
        Next
        For l As Integer = 0 To degiskenler.CARIFISSATELHATALIST.Count - 1
            Dim hata() As String = Split(degiskenler.CARIFISSATELHATALIST(l), "<1>")
            hatayazi = hatayazi & hata(2) & vbNewLine
        Next
        For m As Integer = 0 To degiskenler.CARIFISBANKAHATALIST.Count - 1
            Dim hata() As String = Split(degiskenler.CARIFISBANKAHATALIST(m), "<1>")
            hatayazi = hatayazi & hata(2) & vbNewLine
        Next
        ' With all four lists empty, a message replaces the dialog.
        If hatayazi = "" Then
            XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK)
            Exit Sub
        End If
        ' The dialog is modal, so Dispose runs only after the user closes it.
        jgcarifishatalariform.ShowDialog()
        jgcarifishatalariform.Dispose()
    End Sub
    Private Sub carimenucarihatalari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenucarihatalari.ItemClick
        hataformuac()
    End Sub

    Private Sub carimenusec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusec.ItemClick
        ' SEC holds the row's mark as the string "1" or "0"; export includes only rows where it is
        ' "1".
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
    End Sub

    Private Sub carimenutumsec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumsec.ItemClick
        ' Marks every row, then refreshes so the check boxes redraw.
        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub carimanuseckaldir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimanuseckaldir.ItemClick
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
    End Sub

    Private Sub carimenutumseckaldir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumseckaldir.ItemClick
        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "0")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub carimenuyazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenuyazdir.ItemClick
        GridView1.ShowPrintPreview()
    End Sub

    Private Sub carimenusil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusil.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Removes the grid's highlighted rows, which is independent of the SEC marks.
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If
    End Sub

    Private Sub xmlkaydetbuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        xmlkaydetme()
    End Sub

    Private Sub carimenulogoxmlkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenulogoxmlkaydet.ItemClick
        xmlkaydetme()
    End Sub
    ''' <summary>
    ''' Validates the grid, asks for the output file and starts the progress form. It writes nothing
    ''' itself; logoxmlkaydet later reads xmladi and yuklemeiptal, which are set here.
    ''' </summary>
    Public Sub xmlkaydetme()
        If carifisxmlyolu = "" Then
            XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim secsay As Integer = 0
        For j As Integer = 0 To GridView1.DataRowCount - 1
            ' secsay becomes 1 on any marked row; one match is enough to continue.
            If GridView1.GetRowCellValue(j, "SEC") = "1" Then secsay = 1
        Next
        If secsay = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim acilacakyersaved As String
        acilacakyersaved = ""
        ' The last used folder is kept as plain text in liste\carifissavepath.xml; if the file is
        ' missing or unreadable, the dialog opens in its default folder.
        Try
            acilacakyersaved = File.ReadAllText(Application.StartupPath & "\liste\carifissavepath.xml", System.Text.Encoding.Default)
            SaveFileDialog1.InitialDirectory = acilacakyersaved
        Catch
        End Try

        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' The suggested name follows dd-MM-yyyy HH-mm (Cari Hesap Fişleri); "00" pads day, month,
        ' hour and minute to two digits and leaves the four-digit year whole.
        SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (Cari Hesap Fişleri)"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        If xmladi = "" Then Exit Sub
        ' The chosen folder is saved for the next export; write failures are ignored.
        acilacakyersaved = Path.GetDirectoryName(xmladi)
        Try
            File.WriteAllText(Application.StartupPath & "\liste\carifissavepath.xml", acilacakyersaved, System.Text.Encoding.Default)
        Catch
        End Try

        ' Resets the cancel flag before the progress form opens, so an earlier cancel doesn't stop
        ' this export.
        yuklemeiptal = False
        progresformu.yer = "xmlyap"
        progresAc()
    End Sub
    ''' <summary>
    ''' Writes one ARP_VOUCHER per marked grid row, each with its TRANSACTIONS taken from
    ''' carifissatirdata. Any exception closes the writer and progress form and shows the error.
    ''' </summary>
    Public Sub logoxmlkaydet()
        progresTex("Xml Oluşturuluyor.")
        ' The maximum matches the last index of k; for example, 10 rows run k from 0 to 9.
        progresMax(GridView1.DataRowCount - 1)
        Dim xmlw As XmlTextWriter = Nothing
        Try
            ' Creates or overwrites xmladi using the system default encoding and declares the
            ' document standalone.
            xmlw = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
            xmlw.WriteStartDocument(True)
            xmlw.Formatting = Formatting.Indented
            xmlw.Indentation = 2
            xmlw.WriteStartElement("ARP_VOUCHERS")
            For k As Integer = 0 To GridView1.DataRowCount - 1
                ' Lets the progress form repaint and register a cancel between rows.
                Application.DoEvents()
                progresValue(k)
                ' On cancel, the writer closes where it stands, without the closing root element
                ' or the success message.
                If yuklemeiptal = True Then
                    xmlw.Close()
                    progresKapat()
                    Exit Sub
                End If
                If GridView1.GetRowCellValue(k, "SEC") = "1" Then
                    xmlw.WriteStartElement("ARP_VOUCHER")
                    xmlw.WriteAttributeString("DBOP", "INS")
                    xmlw.WriteElementString("NUMBER", Trim(GridView1.GetRowCellValue(k, "FISNO").ToString))
                    xmlw.WriteElementString("DATE", Format(Trim(GridView1.GetRowCellValue(k, "TARIH").ToString), "short Date"))
                    ' CInt throws on a non-numeric TIP, which sends control to the Catch block.
                    xmlw.WriteElementString("TYPE", CInt(Trim(GridView1.GetRowCellValue(k, "TIP").ToString)))
                    If fisozkod <> "" Then xmlw.WriteElementString("AUXIL_CODE", fisozkod)
                    If fisyetkod <> "" Then xmlw.WriteElementString("AUTH_CODE", fisyetkod)
                    ' With fisisyeriflag "1", DIVISION comes from each row's ISYERI and is omitted
                    ' when blank; otherwise the fixed fisisyeri is used for every voucher.
                    If fisisyeriflag = "1" Then
                        If Trim(GridView1.GetRowCellValue(k, "ISYERI").ToString) <> "" Then xmlw.WriteElementString("DIVISION", Trim(GridView1.GetRowCellValue(k, "ISYERI").ToString))
                    Else
                        If fisisyeri <> "" Then xmlw.WriteElementString("DIVISION", fisisyeri)
                    End If

                    ' The creation stamps record the moment of export, not the voucher's TARIH.
                    xmlw.WriteElementString("CREATED_BY", "1")
                    xmlw.WriteElementString("DATE_CREATED", Format(Now, "short Date"))
                    xmlw.WriteElementString("HOUR_CREATED", Hour(Now))
                    xmlw.WriteElementString("MIN_CREATED", Minute(Now))
                    xmlw.WriteElementString("SEC_CREATED", Second(Now))

                    xmlw.WriteStartElement("TRANSACTIONS")
                    ' Takes lines whose SourceSlipRefvalue equals the row's REF and whose
                    ' BOStatusvalue is '1'; a voucher with no such lines gets an empty
                    ' TRANSACTIONS element.
                    For Each hspsatirrow As DataRow In carifissatirdata.Select("BOStatusvalue = '1' AND SourceSlipRefvalue='" & Trim(GridView1.GetRowCellValue(k, "REF").ToString) & "'")
                        xmlw.WriteStartElement("TRANSACTION")
                        xmlw.WriteElementString("ARP_CODE", hspsatirrow("ARPRefCode").ToString)
                        xmlw.WriteElementString("TRANNO", Trim(GridView1.GetRowCellValue(k, "FISNO").ToString))
                        ' Signvalue "1" puts the amount under CREDIT, and any other value puts it
                        ' under DEBIT; TC_AMOUNT always repeats the same amount at rate 1.
                        If hspsatirrow("Signvalue").ToString = "1" Then

                            xmlw.WriteElementString("CREDIT", hspsatirrow("Amountvalue").ToString)

                        Else
                            xmlw.WriteElementString("DEBIT", hspsatirrow("Amountvalue").ToString)
                        End If
                        xmlw.WriteElementString("TC_XRATE", "1")
                        xmlw.WriteElementString("TC_AMOUNT", hspsatirrow("Amountvalue").ToString)

                        ' MONTH and YEAR come from the current date, not from the voucher date.
                        xmlw.WriteElementString("MONTH", Month(Now))
                        xmlw.WriteElementString("YEAR", Year(Now))
                        xmlw.WriteElementString("SALESMAN_CODE", hspsatirrow("SalePersonRefCode").ToString)


                        ' TIP 45 sets AFFECT_RISK to 0. TIP 70–73 also sets 0 and adds
                        ' BANKACC_CODE from the line's BNKHSPKOD. Any other TIP gives 1; for
                        ' example, TIP "71" with amount 150 and Signvalue "0" writes DEBIT 150,
                        ' AFFECT_RISK 0 and BANKACC_CODE.
                        If GridView1.GetRowCellValue(k, "TIP") = "45" Then

                            xmlw.WriteElementString("AFFECT_RISK", "0")
                        ElseIf GridView1.GetRowCellValue(k, "TIP") = "70" Then
                            xmlw.WriteElementString("AFFECT_RISK", "0")
                            xmlw.WriteElementString("BANKACC_CODE", hspsatirrow("BNKHSPKOD").ToString)

                        ElseIf GridView1.GetRowCellValue(k, "TIP") = "71" Then
                            xmlw.WriteElementString("AFFECT_RISK", "0")
                            xmlw.WriteElementString("BANKACC_CODE", hspsatirrow("BNKHSPKOD").ToString)
                        ElseIf GridView1.GetRowCellValue(k, "TIP") = "72" Then
                            xmlw.WriteElementString("AFFECT_RISK", "0")
                            xmlw.WriteElementString("BANKACC_CODE", hspsatirrow("BNKHSPKOD").ToString)
                        ElseIf GridView1.GetRowCellValue(k, "TIP") = "73" Then
                            xmlw.WriteElementString("AFFECT_RISK", "0")
                            xmlw.WriteElementString("BANKACC_CODE", hspsatirrow("BNKHSPKOD").ToString)
                        Else
                            xmlw.WriteElementString("AFFECT_RISK", "1")
                        End If


                        xmlw.WriteEndElement()
                    Next

                    xmlw.WriteEndElement()
                    ' TIME and the voucher-level AFFECT_RISK follow the closed TRANSACTIONS
                    ' element, inside ARP_VOUCHER.
                    xmlw.WriteElementString("TIME", saathesaplama(Trim(GridView1.GetRowCellValue(k, "TARIH").ToString)))
                    xmlw.WriteElementString("AFFECT_RISK", "0")
                    xmlw.WriteEndElement()

                End If
            Next
            xmlw.WriteEndElement()
            xmlw.WriteEndDocument()
            xmlw.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK)
        Catch ex As Exception
            ' xmlw is Nothing if the constructor itself failed, so the guard avoids a second
            ' exception.
            If xmlw IsNot Nothing Then xmlw.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Adds an error text to the list chosen by Hatayerleri, or clears all lists when Temizle is
    ''' True. hataformuac expects each text to carry its message in the third "&lt;1&gt;"-separated
    ''' field.
    ''' </summary>
    Public Sub Hatakaydet(Temizle As Boolean, Hatayerleri As CarifisHatayeri, hata As String)
        Try
            ' Clearing ignores Hatayerleri and hata and returns without adding anything.
            If Temizle = True Then

                degiskenler.CARIFISCARIHATALIST.Clear()
                degiskenler.CARIFISISYERIHATALIST.Clear()
                degiskenler.CARIFISSATELHATALIST.Clear()
                degiskenler.CARIFISBANKAHATALIST.Clear()
                Exit Sub
            End If
            If Hatayerleri = CarifisHatayeri.CARIHATA Then
                ' Exact-string duplicates are skipped, so repeated checks don't list the same
                ' error twice.
                If degiskenler.CARIFISCARIHATALIST.Contains(hata) = False Then
                    degiskenler.CARIFISCARIHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = CarifisHatayeri.ISYERI Then
                If degiskenler.CARIFISISYERIHATALIST.Contains(hata) = False Then
                    degiskenler.CARIFISISYERIHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = CarifisHatayeri.SATEL Then
                If degiskenler.CARIFISSATELHATALIST.Contains(hata) = False Then
                    degiskenler.CARIFISSATELHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = CarifisHatayeri.BANKA Then
                If degiskenler.CARIFISBANKAHATALIST.Contains(hata) = False Then
                    degiskenler.CARIFISBANKAHATALIST.Add(hata)
                End If
            End If
        Catch
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
