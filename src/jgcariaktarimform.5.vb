' Lets the user pick rows of an account list grid and export them to an XML file. Selection is
' held per row as the string "1" or "0" in the grid's SEC column. Saving has two stages:
' xmlkaydetme validates the list, asks for a file path and starts the progress form, and
' logoxmlkaydet writes each selected row while polling yuklemeiptal so the user can cancel.
' Hatakaydet fills two shared error lists, which hataformuAc reads to decide whether to open the
' error form.
Imports SOLRETOR
Imports DevExpress.XtraEditors
Partial Public Class jgcariaktarimform
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Opens the error form only when an XML has been read and at least one stored error yields
    ''' text. Each entry must contain at least two "&lt;1&gt;" separators, because field index 2 is
    ''' read; the joined text only serves as the emptiness test.
    ''' </summary>
    Public Sub hataformuAc()
        If carixmlyolu = "" Then
            XtraMessageBox.Show("Cari Xml Dosyası Okutulmadı." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim metin As String = ""
        For i = 0 To CARIHESAPHATALIST.Count - 1
            metin &= Split(CARIHESAPHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next
        For i = 0 To CARIMUHASEBEHATALIST.Count - 1
            metin &= Split(CARIMUHASEBEHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next
        If metin = "" Then
            XtraMessageBox.Show("Hata Bulunamadı", "Tamam")
            Exit Sub
        End If
        jgcarihatalariform.ShowDialog()
        jgcarihatalariform.Dispose()
    End Sub

    ''' <summary>
    ''' Unlike hataformuAc, this checks only that the grid has rows, so the error form can open even
    ''' when both error lists are empty.
    ''' </summary>
    Private Sub carimenucarihatalari_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenucarihatalari.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        jgcarihatalariform.ShowDialog()
        jgcarihatalariform.Dispose()
    End Sub

    Private Sub carimenusec_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusec.ItemClick
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
    End Sub

    ''' <summary>
    ''' RefreshData runs once after the loop rather than after each cell write.
    ''' </summary>
    Private Sub carimenutumsec_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumsec.ItemClick
        Dim i As Integer
        For i = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub carimanuseckaldir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimanuseckaldir.ItemClick
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
    End Sub

    ''' <summary>
    ''' Replaces the current selection: rows whose VAR is "0" are selected and every other row is
    ''' deselected. For example, rows with VAR "0", "1", "0" end with SEC "1", "0", "1".
    ''' </summary>
    Private Sub carimenulogodaolmayan_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenulogodaolmayan.ItemClick
        Dim i As Integer
        For i = 0 To GridView1.RowCount - 1
            If GridView1.GetRowCellValue(i, "VAR") = "0" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()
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
    ''' <summary>
    ''' Deletes the rows the grid marks as selected, not the rows whose SEC checkbox is ticked.
    ''' </summary>
    Private Sub carimenusil_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusil.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        GridView1.DeleteSelectedRows()
        GridView1.RefreshData()
    End Sub
    Private Sub xmlkaydetbuton_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        xmlkaydetme()
    End Sub
    Private Sub carimenuxmlkaydet_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenuxmlkaydet.ItemClick
        xmlkaydetme()
    End Sub
    ''' <summary>
    ''' Requires a loaded XML, a non-empty grid and at least one row with SEC "1". Finding any one
    ''' such row is enough, so secsay acts as a flag, not a count.
    ''' </summary>
    Sub xmlkaydetme()
        If carixmlyolu = "" Then
            XtraMessageBox.Show("Cari Xml Dosyası Okutulmadı." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim secsay As Integer = 0
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(i, "SEC") = "1" Then secsay = 1
        Next
        If secsay = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim fn As String = ""
        Try
            ' Sets the dialog's starting folder from the file saved on the previous export. If the
            ' file is missing or unreadable, the empty Catch leaves the dialog at its default
            ' folder.
            fn = System.IO.File.ReadAllText(Application.StartupPath & "\liste\" & "carisavepath.xml", System.Text.Encoding.Default)
            SaveFileDialog1.InitialDirectory = fn
        Catch
        End Try
        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' Suggests a name of the form day-month-year hour-minute followed by "(Cari Hesaplar)".
        ' The "00" format pads day, month, hour and minute to two digits, while the year keeps all
        ' its digits.
        SaveFileDialog1.FileName = Now.Day.ToString("00") & "-" & Now.Month.ToString("00") & "-" & Now.Year.ToString("00") & " " & Now.Hour.ToString("00") & "-" & Now.Minute.ToString("00") & "(Cari Hesaplar)"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        If xmladi = "" Then Exit Sub
        Dim xyol As String = System.IO.Path.GetDirectoryName(xmladi)
        ' If the liste folder under the startup path is missing, the folder is not remembered.
        Try
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\" & "carisavepath.xml", xyol, System.Text.Encoding.Default)
        Catch
        End Try
        ' Clears the cancel flag that logoxmlkaydet polls, so a cancel from an earlier run does
        ' not stop this one. xmladi keeps the chosen path for logoxmlkaydet.
        yuklemeiptal = False
        progresformu.yer = "xmlyap"
        progresAc()
    End Sub
    ''' <summary>
    ''' Writes one AR_AP element, marked DBOP="INS", for each grid row whose SEC is "1", inside a
    ''' single AR_APS root. The text uses the system default encoding. Unselected rows still move
    ''' the progress bar.
    ''' </summary>
    Sub logoxmlkaydet()
        progresTex("Xml Oluşturuluyor...")
        Dim tw As Xml.XmlTextWriter = Nothing
        Try
            tw = New Xml.XmlTextWriter(xmladi, System.Text.Encoding.Default)
            tw.WriteStartDocument(True)
            tw.Formatting = Xml.Formatting.Indented
            tw.Indentation = 2
            tw.WriteStartElement("AR_APS")
            ' The maximum is the last row index, so the bar reaches full when i reaches that
            ' index.
            progresMax(GridView1.DataRowCount - 1)
            For i = 0 To GridView1.DataRowCount - 1
                ' DoEvents lets a cancel click set yuklemeiptal during the loop. On cancel, the
                ' writer is closed and the method exits without a message, so the file holds only
                ' the rows written so far.
                Application.DoEvents()
                progresValue(i)
                If yuklemeiptal Then
                    tw.Close()
                    progresKapat()
                    Exit Sub
                End If
                If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                    tw.WriteStartElement("AR_AP")
                    tw.WriteAttributeString("DBOP", "INS")
                    tw.WriteElementString("ACCOUNT_TYPE", CStr(GridView1.GetRowCellValue(i, "TIP")))
                    tw.WriteElementString("CODE", GridView1.GetRowCellValue(i, "KODU"))
                    tw.WriteElementString("TITLE", GridView1.GetRowCellValue(i, "UNVAN"))
                    tw.WriteElementString("AUXIL_CODE", GridView1.GetRowCellValue(i, "OZELKOD"))
                    tw.WriteElementString("ADDRESS1", GridView1.GetRowCellValue(i, "ADRES1"))
                    tw.WriteElementString("ADDRESS2", GridView1.GetRowCellValue(i, "ADRES2"))
                    tw.WriteElementString("DISTRICT", GridView1.GetRowCellValue(i, "ILCE"))
                    tw.WriteElementString("TOWN", GridView1.GetRowCellValue(i, "SEMT"))
                    tw.WriteElementString("CITY", GridView1.GetRowCellValue(i, "SEHIR"))
                    tw.WriteElementString("COUNTRY", GridView1.GetRowCellValue(i, "ULKE"))
                    tw.WriteElementString("TELEPHONE1", GridView1.GetRowCellValue(i, "TEL"))
                    tw.WriteElementString("TAX_OFFICE", GridView1.GetRowCellValue(i, "VD"))
                    tw.WriteElementString("TAX_OFFICE_CODE", GridView1.GetRowCellValue(i, "VNO"))
                    tw.WriteElementString("CONTACT", GridView1.GetRowCellValue(i, "ILGILI"))
                    tw.WriteElementString("TRADING_GRP", GridView1.GetRowCellValue(i, "TICISLMGRP"))
                    ' The creator is always written as "1". The date and time fields come from the
                    ' moment each row is written, not from the start of the export.
                    tw.WriteElementString("CREATED_BY", "1")
                    tw.WriteElementString("DATE_CREATED", Now.Date.Date)
                    tw.WriteElementString("HOUR_CREATED", Hour(Now))
                    tw.WriteElementString("MIN_CREATED", Minute(Now))
                    tw.WriteElementString("SEC_CREATED", Second(Now))
                    tw.WriteElementString("GL_CODE", GridView1.GetRowCellValue(i, "MUHHESAP"))
                    tw.WriteElementString("TCKNO", GridView1.GetRowCellValue(i, "TCNO"))
                    tw.WriteElementString("PROFILE_ID", GridView1.GetRowCellValue(i, "PROFILID"))
                    tw.WriteEndElement()
                End If
            Next
            tw.WriteEndElement()
            tw.WriteEndDocument()
            tw.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam")
        Catch
            If tw IsNot Nothing Then tw.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Chooses which of the two error lists Hatakaydet adds to: account errors or accounting-code
    ''' errors.
    ''' </summary>
    Public Enum CariHatayeri As Integer
        CARIHATA = 1
        CARIMUHKODHATA = 2
    End Enum
    ''' <summary>
    ''' When Temizle is True, both lists are cleared and the other arguments are ignored. Otherwise
    ''' the text is added to the list chosen by Hatayerleri, skipping exact duplicates. A value
    ''' outside the enum adds nothing.
    ''' </summary>
    Sub Hatakaydet(ByVal Temizle As Boolean, ByVal Hatayerleri As CariHatayeri, ByVal hata As String)
        Try
            If Temizle Then
                CARIHESAPHATALIST.Clear()
                CARIMUHASEBEHATALIST.Clear()
                Exit Sub
            End If
            If Hatayerleri = CariHatayeri.CARIHATA Then
                If Not CARIHESAPHATALIST.Contains(hata) Then CARIHESAPHATALIST.Add(hata)
            End If
            If Hatayerleri = CariHatayeri.CARIMUHKODHATA Then
                If Not CARIMUHASEBEHATALIST.Contains(hata) Then CARIMUHASEBEHATALIST.Add(hata)
            End If
        Catch
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
