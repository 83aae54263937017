' Runs the cash-slip grid's menu actions (check or uncheck rows via the SEC cell, print preview,
' delete) and exports the checked slips to an XML file. xmlkaydetme validates the grid, asks for a
' target path, stores it in xmladi, clears yuklemeiptal and opens the progress form with yer set
' to "xmlyap". kasanakitfiskaydet then writes the file, reading xmladi and yuklemeiptal, so
' xmlkaydetme must run first. For each checked grid row it looks up matching detail rows in
' kasafissatirdata and writes one SD_TRANSACTION per detail row. Hatakaydet keeps four
' duplicate-free error lists, chosen by KasafisHatayeri.
Imports DevExpress.XtraEditors
Imports System.Xml
Imports System.IO

Partial Public Class jgkasafisform
    Inherits DevExpress.XtraEditors.XtraForm

#Region "KASA FİŞLERİ"

    ''' <summary>
    ''' Sets SEC to the string "1" on every row; the export compares SEC with "1", so only rows
    ''' marked this way are written.
    ''' </summary>
    Private Sub carimenutumsec_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumsec.ItemClick
        Dim i As Integer
        For i = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub carimanuseckaldir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimanuseckaldir.ItemClick
        ' Unchecks only the focused row, with no RefreshData call, unlike the bulk handlers.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
    End Sub

    Private Sub carimenutumseckaldir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumseckaldir.ItemClick
        Dim i As Integer
        For i = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "0")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub carimenuyazdir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenuyazdir.ItemClick
        GridView1.ShowPrintPreview()
    End Sub

    Private Sub carimenusil_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusil.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        ' DeleteSelectedRows removes the rows selected in the grid, not the rows checked in SEC.
        GridView1.DeleteSelectedRows()
        GridView1.RefreshData()
    End Sub

    Private Sub xmlkaydetbuton_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        ' This button and the menu item below both run the same export setup.
        xmlkaydetme()
    End Sub

    Private Sub carimenulogoxmlkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenulogoxmlkaydet.ItemClick
        xmlkaydetme()
    End Sub
    Sub xmlkaydetme()
        ' An empty kasafisxmlyolu means no source cash-slip XML has been loaded, so there is
        ' nothing to export.
        If kasafisxmlyolu = "" Then
            XtraMessageBox.Show("Kasa Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim SECTIKANVAR As Integer = 0
        ' Scans the data rows only to learn whether at least one has SEC = "1"; the loop does not
        ' stop at the first hit.
        For i As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(i, "SEC") = "1" Then SECTIKANVAR = 1
        Next
        If SECTIKANVAR = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine &
                                "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim xmlyolkayit As String = ""
        ' If the remembered-folder file is missing or unreadable, the error is swallowed and the
        ' dialog opens at its default folder.
        Try
            xmlyolkayit = File.ReadAllText(Application.StartupPath & "\liste\kasafissavepath.xml", System.Text.Encoding.Default)
            SaveFileDialog1.InitialDirectory = xmlyolkayit
        Catch ex As Exception
        End Try

        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' Suggested name has the form DD-MM-YYYY HH-MM (CH Kasa Fişleri). The "00" format pads
        ' day, month, hour and minute to two digits and leaves the four-digit year unchanged.
        SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (CH Kasa Fişleri)"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        If xmladi = "" Then Exit Sub

        ' Remembers the chosen folder for the next export; a failed write is ignored.
        xmlyolkayit = Path.GetDirectoryName(xmladi)
        Try
            File.WriteAllText(Application.StartupPath & "\liste\kasafissavepath.xml", xmlyolkayit, System.Text.Encoding.Default)
        Catch
        End Try

        ' Clears the cancel flag before the progress form opens, so an earlier cancel does not
        ' stop this run at its first row.
        yuklemeiptal = False
        progresformu.yer = "xmlyap"
        Call progresAc()
    End Sub

    ''' <summary>
    ''' Writes the XML for checked rows while driving the progress form. It stops early if
    ''' yuklemeiptal becomes True, and records ntfisnobul only when the whole file succeeds.
    ''' </summary>
    Sub kasanakitfiskaydet()

        Dim yazi As String = "Xml Oluşturuluyor."
        Call progresTex(yazi)
        ' The maximum is the last row index, which is the final value passed to progresValue in
        ' the loop.
        Dim MAX As Integer = GridView1.DataRowCount - 1
        Call progresMax(MAX)

        Dim writer As XmlTextWriter = Nothing
        Try
            ' The file is written in the system's default ANSI code page, and
            ' WriteStartDocument(True) marks it standalone.
            writer = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
            writer.WriteStartDocument(True)
            writer.Formatting = Formatting.Indented
            writer.Indentation = 2

            writer.WriteStartElement("SD_TRANSACTIONS")

            Dim say As Integer
            For say = 0 To GridView1.DataRowCount - 1
                ' DoEvents lets the progress form's cancel take effect. On cancel the writer is
                ' closed, leaving a partial file, and the method exits without a message.
                Application.DoEvents()
                Call progresValue(say)
                If yuklemeiptal = True Then
                    writer.Close()
                    Call progresKapat()
                    Exit Sub
                End If

                If GridView1.GetRowCellValue(say, "SEC") = "1" Then
                    Dim bulunanlar() As DataRow
                    ' Picks detail rows whose BOStatusvalue is '1' and whose SlipRefvalue equals
                    ' the trimmed REF. Single quotes are doubled so the filter text stays valid,
                    ' e.g. REF O'K becomes 'O''K'.
                    bulunanlar = kasafissatirdata.Select("BOStatusvalue ='1' And SlipRefvalue='" & Trim(GridView1.GetRowCellValue(say, "REF").ToString).Replace("'", "''") & "'")
                    For Each arow In bulunanlar

                        ' Detail rows with a blank transaction type produce no element.
                        If Trim(arow("TransTypevalue").ToString) = "" Then Continue For

                        writer.WriteStartElement("SD_TRANSACTION")
                        writer.WriteAttributeString("DBOP", "INS")
                        writer.WriteElementString("TYPE", arow("TransTypevalue").ToString)
                        writer.WriteElementString("SD_CODE", arow("KASAKOD").ToString)
                        writer.WriteElementString("SD_CODE_CROSS", "")
                        writer.WriteElementString("SD_NUMBER_CROSS", "")
                        writer.WriteElementString("DATE", tarihduzelt(Trim(GridView1.GetRowCellValue(say, "TARIH").ToString)))
                        ' HOUR and MINUTE come from the export time, not from the slip.
                        writer.WriteElementString("HOUR", Now.Hour)
                        writer.WriteElementString("MINUTE", Now.Minute)
                        ' The slip-level special and authorization codes are shared by every
                        ' transaction and are omitted when empty.
                        If fisozkod <> "" Then writer.WriteElementString("AUXIL_CODE", fisozkod)
                        If fisyetkod <> "" Then writer.WriteElementString("AUTH_CODE", fisyetkod)
                        writer.WriteElementString("NUMBER", arow("TransNumbervalue").ToString)
                        writer.WriteElementString("MASTER_TITLE", arow("UNVAN").ToString)
                        writer.WriteElementString("DESCRIPTION", Trim(GridView1.GetRowCellValue(say, "GENACK").ToString))
                        writer.WriteElementString("AMOUNT", arow("Amountvalue").ToString)
                        writer.WriteElementString("TC_AMOUNT", arow("Amountvalue").ToString)
                        ' SIGN is written only for types 12 and 72; other types carry no SIGN
                        ' element.
                        If arow("TransTypevalue").ToString = "12" Then writer.WriteElementString("SIGN", "1")
                        If arow("TransTypevalue").ToString = "72" Then writer.WriteElementString("SIGN", "1")
                        writer.WriteElementString("CREATED_BY", "1")
                        writer.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                        writer.WriteElementString("HOUR_CREATED", Now.Hour)
                        writer.WriteElementString("MIN_CREATED", Now.Minute)
                        writer.WriteElementString("SEC_CREATED", Now.Second)
                        ' DIVISION is written only when the grid row's ISYERI is non-empty.
                        If GridView1.GetRowCellValue(say, "ISYERI") <> "" Then writer.WriteElementString("DIVISION", Trim(GridView1.GetRowCellValue(say, "ISYERI").ToString))

                        ' Nesting is SD_TRANSACTION > ATTACHMENT_ARP > TRANSACTION. The three
                        ' WriteEndElement calls below close them in reverse order, so they must
                        ' stay balanced.
                        writer.WriteStartElement("ATTACHMENT_ARP")

                        writer.WriteStartElement("TRANSACTION")
                        writer.WriteElementString("ARP_CODE", arow("ARPRefCode").ToString)
                        If fisozkod <> "" Then writer.WriteElementString("AUXIL_CODE", fisozkod)
                        writer.WriteElementString("TRANNO", arow("TransNumbervalue").ToString)
                        writer.WriteElementString("DOC_NUMBER", Trim(GridView1.GetRowCellValue(say, "FISNO").ToString))
                        writer.WriteElementString("DESCRIPTION", Trim(GridView1.GetRowCellValue(say, "GENACK").ToString))
                        ' Type 11 writes the amount as CREDIT and type 12 as DEBIT. Any other type
                        ' gets neither element and keeps only TC_AMOUNT.
                        If arow("TransTypevalue").ToString = "11" Then writer.WriteElementString("CREDIT", arow("Amountvalue").ToString) Else If arow("TransTypevalue").ToString = "12" Then writer.WriteElementString("DEBIT", arow("Amountvalue").ToString)
                        writer.WriteElementString("TC_AMOUNT", arow("Amountvalue").ToString)
                        writer.WriteElementString("MONTH", Now.Month)
                        writer.WriteElementString("YEAR", Now.Year)
                        If arow("SalePersonRefCode").ToString <> "" Then writer.WriteElementString("SALESMAN_CODE", arow("SalePersonRefCode").ToString)
                        writer.WriteEndElement()

                        writer.WriteEndElement()

                        writer.WriteEndElement()
                    Next
                End If

            Next
            ' Closes the SD_TRANSACTIONS root opened before the loop.
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()

            Call progresKapat()

            ' The slip number is saved to the jkasafisno file only after the XML is fully written.
            File.WriteAllText(Application.StartupPath & "\jkasafisno", ntfisnobul, System.Text.Encoding.Default)
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)

        Catch
            ' Any exception closes the writer and the progress form and shows Err.Description; the
            ' target file may be left partly written.
            If writer IsNot Nothing Then writer.Close()
            Call progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try


    End Sub

    ''' <summary>
    ''' Selects which of the four error lists Hatakaydet adds to.
    ''' </summary>
    Public Enum KasafisHatayeri
        CARIHATA = 1
        ISYERI = 2
        SATEL = 3
        KASA = 4
    End Enum

    ''' <summary>
    ''' With Temizle True, all four lists are emptied and the other arguments are ignored. Otherwise
    ''' hata is added to the chosen list only if it is not already there, so each message appears
    ''' once; a value outside the enum adds nothing.
    ''' </summary>
    Sub Hatakaydet(ByVal Temizle As Boolean, ByVal Hatayerleri As KasafisHatayeri, ByVal hata As String)
        Try
            If Temizle Then
                KASAFISCARIHATALIST.Clear()
                KASAFISISYERIHATALIST.Clear()
                KASAFISSATELHATALIST.Clear()
                KASAFISKASAHATALIST.Clear()
                Exit Sub
            End If
            If Hatayerleri = KasafisHatayeri.CARIHATA Then
                If KASAFISCARIHATALIST.Contains(hata) = False Then
                    KASAFISCARIHATALIST.Add(hata)
                End If
            ElseIf Hatayerleri = KasafisHatayeri.ISYERI Then
                If KASAFISISYERIHATALIST.Contains(hata) = False Then
                    KASAFISISYERIHATALIST.Add(hata)
                End If
            ElseIf Hatayerleri = KasafisHatayeri.SATEL Then
                If KASAFISSATELHATALIST.Contains(hata) = False Then
                    KASAFISSATELHATALIST.Add(hata)
                End If
            ElseIf Hatayerleri = KasafisHatayeri.KASA Then
                If KASAFISKASAHATALIST.Contains(hata) = False Then
                    KASAFISKASAHATALIST.Add(hata)
                End If
            End If
        Catch
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
