' Checks imported stock rows against the company's tables, lets the user choose rows in a grid,
' and writes the chosen rows out as import XML files. hatakontrol looks up each row of
' konrtoledilendata and its unit rows in birimdata. It sets the VAR and HATA columns and records
' each failure through Hatakaydet as a string of three parts joined by "<1>". The selection menu
' items read and write the SEC and VAR columns through GridView1. xmlkaydetme checks the selection
' and gets the target path into xmladi. logoxmlkaydet then reads the same grid columns and writes
' up to two files. The yuklemeiptal flag lets both long loops stop early.
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Text

Partial Public Class jgstokaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads each row's TIP to choose a lookup: types 1–4, 10–13, 20 and 21 are checked in the
    ''' company's _ITEMS table and type 30 in _SRVCARD. Every row, whatever its type, then has each
    ''' of its unit rows checked against _UNITSETF and _UNITSETL. Results go into the row's VAR ("1"
    ''' found, "0" not) and HATA ("1" on a unit or service error). Each failure is recorded with a
    ''' message of the form prefix&lt;1&gt;code&lt;1&gt;text, so that hataformuAc can take the text
    ''' from index 2 of the split.
    ''' </summary>
    Public Sub hatakontrol()
        Dim kodu As String = ""
        Dim subekodu As String = ""
        Dim sqlcarikartref As String = "0"

        ' This first call passes True and an empty message, unlike the per-failure calls later,
        ' which all pass False with text.
        Hatakaydet(True, StokHatayeri.STOKMLZHATA, "")
        progresTex("Kontrol Ediliyor...")
        ' Progress, cancel and DoEvents are handled only for the item types below, so rows of type
        ' 30 or other types advance without updating the bar.
        progresMax(konrtoledilendata.Rows.Count)
        For i = 0 To konrtoledilendata.Rows.Count - 1
            kodu = konrtoledilendata.Rows(i)("TIP")
            If kodu = "1" Or kodu = "2" Or kodu = "3" Or kodu = "4" Or kodu = "10" Or kodu = "11" Or kodu = "12" Or kodu = "13" Or kodu = "20" Or kodu = "21" Then
                ' Pumps pending UI messages so a cancel click can set yuklemeiptal while the loop
                ' runs on the UI thread.
                Application.DoEvents()
                progresValue(i)
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                Try
                    cmd.Connection = con
                    cmd.Parameters.Clear()
                    ' The table name is built from the company prefix in sorgufirmalı, and the
                    ' code is passed as a parameter. One shared cmd and rs are reused for every
                    ' query, so each reader must be closed before the next ExecuteReader.
                    cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_ITEMS Where CODE=@kodu"
                    cmd.Parameters.AddWithValue("@kodu", konrtoledilendata.Rows(i).Item("KODU"))
                    rs = cmd.ExecuteReader
                    rs.Read()
                    ' HasRows reports whether the query returned any row, whatever Read returned.
                    ' A missing item gives VAR "0" and a message such as "<1>ABC<1>ABC Kodlu …
                    ' Bulunamadı", which splits into "", "ABC" and the text.
                    If rs.HasRows Then
                        konrtoledilendata.Rows(i)("VAR") = "1"
                    Else
                        konrtoledilendata.Rows(i)("VAR") = "0"
                        Hatakaydet(False, StokHatayeri.STOKMLZHATA, "<1>" & konrtoledilendata.Rows(i).Item("KODU") & "<1>" & konrtoledilendata.Rows(i).Item("KODU") & " Kodlu " & malzemetipibul(konrtoledilendata.Rows(i)("TIP")) & " Bulunamadı")
                    End If
                    rs.Close()
                    cmd.Parameters.Clear()
                Catch
                    ' A database error is recorded with empty first and second parts, so index 2
                    ' of the split still holds the error description.
                    Hatakaydet(False, StokHatayeri.STOKMLZHATA, "<1><1>" & Err.Description)
                    rs.Close()
                End Try
            End If
            If konrtoledilendata.Rows(i)("TIP") = "30" Then
                Try
                    cmd.Connection = con
                    cmd.Parameters.Clear()
                    ' Service codes are matched only among cards with CARDTYPE '1'.
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_SRVCARD Where CARDTYPE='1' AND CODE=@kodu"
                    cmd.Parameters.AddWithValue("@kodu", konrtoledilendata.Rows(i).Item("KODU"))
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then
                        konrtoledilendata.Rows(i)("VAR") = "1"
                    Else
                        konrtoledilendata.Rows(i)("VAR") = "0"
                        Hatakaydet(False, StokHatayeri.STOKMLZHATA, "<1>" & konrtoledilendata.Rows(i).Item("KODU") & "<1>" & konrtoledilendata.Rows(i).Item("KODU") & " Kodlu Alınan Hizmet Bulunamadı")
                    End If
                    rs.Close()
                    cmd.Parameters.Clear()
                Catch
                    konrtoledilendata.Rows(i)("HATA") = "1"
                    Hatakaydet(False, StokHatayeri.STOKMLZHATA, "<1><1>" & Err.Description)
                    rs.Close()
                End Try
            End If
            ' Gets the unit rows that belong to this item by matching ItemRefvalue to the row's
            ' REF; the value is placed inside quotes in the filter string.
            Dim drws() As DataRow = birimdata.Select("ItemRefvalue = '" & konrtoledilendata.Rows(i).Item("REF") & "'")
            For Each dr As DataRow In drws
                ' Reset for every unit row so a LOGICALREF from the previous unit set is not
                ' carried over. If the set is not found, the next query runs with UNITSETREF "0".
                sqlcarikartref = "0"
                Try 'birim set kontrol
                    cmd.Connection = con
                    cmd.Parameters.Clear()
                    cmd.CommandText = "SELECT LOGICALREF,CODE,NAME FROM " & sorgufirmalı & "_UNITSETF Where CODE=@birimsetkodu"
                    cmd.Parameters.AddWithValue("@birimsetkodu", dr("UnitLineRefUomsetref.Code").ToString)
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then
                        sqlcarikartref = rs.Item("LOGICALREF")
                    Else
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        Hatakaydet(False, StokHatayeri.STOKBIRIMSETHATA, "<1>" & dr("UnitLineRefUomsetref.Code").ToString & "<1>" & dr("UnitLineRefUomsetref.Code").ToString & " Kodlu Birim Seti Bulunamadı")
                        ' Marks the unit row as unchanged after recording the error.
                        dr.AcceptChanges()
                    End If
                    rs.Close()
                    cmd.Parameters.Clear()
                Catch
                    konrtoledilendata.Rows(i)("HATA") = "1"
                    Hatakaydet(False, StokHatayeri.STOKBIRIMSETHATA, "<1><1>" & Err.Description)
                    dr.AcceptChanges()
                    rs.Close()
                End Try
                Try
                    cmd.Connection = con
                    cmd.Parameters.Clear()
                    ' Checks that the unit code exists in the unit set found just above. This
                    ' message's first part is the set code rather than empty, so the split gives
                    ' set code, unit code and text.
                    cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_UNITSETL Where UNITSETREF=@birimsetref AND CODE=@birimkodu"
                    cmd.Parameters.AddWithValue("@birimsetref", sqlcarikartref)
                    cmd.Parameters.AddWithValue("@birimkodu", dr("UnitLineRefCode").ToString)
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = False Then
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        Hatakaydet(False, StokHatayeri.STOKBIRIMHATA, dr("UnitLineRefUomsetref.Code").ToString & "<1>" & dr("UnitLineRefCode").ToString & "<1>" & dr("UnitLineRefUomsetref.Code").ToString & " Kodlu Birim Setinde  " & dr("UnitLineRefCode").ToString & " Kodlu Birim Bulunamadı")
                        dr.AcceptChanges()
                    End If
                    rs.Close()
                    cmd.Parameters.Clear()
                Catch
                    konrtoledilendata.Rows(i)("HATA") = "1"
                    Hatakaydet(False, StokHatayeri.STOKBIRIMHATA, "<1><1>" & Err.Description)
                    dr.AcceptChanges()
                    rs.Close()
                End Try
            Next

        Next

        ' Commits the VAR and HATA edits so the table holds no pending changes after the check.
        konrtoledilendata.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Deletes the grid's selected rows only after the user confirms; an empty list is reported
    ''' instead.
    ''' </summary>
    Private Sub BarLargeButtonItem6_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If
    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuAc()
    End Sub
    ''' <summary>
    ''' Needs a stock XML to have been read first, so it checks that stokxmlyolu is set. It joins
    ''' the text part (index 2 of the "&lt;1&gt;" split) of every entry in the three error lists.
    ''' The joined text only decides whether there is anything to show. If all lists are empty it
    ''' reports no errors; otherwise it opens the error form as a dialog and disposes it afterwards.
    ''' </summary>
    Sub hataformuAc()
        Dim hatakayit As String = ""
        If stokxmlyolu = "" Then
            XtraMessageBox.Show("Stok Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        For i = 0 To STOKMLZHATALIST.Count - 1
            hatakayit += Split(STOKMLZHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next
        For i = 0 To STOKBIRIMSETHATALIST.Count - 1
            hatakayit += Split(STOKBIRIMSETHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next
        For i = 0 To STOKBIRIMHATALIST.Count - 1
            hatakayit += Split(STOKBIRIMHATALIST.Item(i), "<1>")(2) & vbNewLine
        Next

        If hatakayit = "" Then
            XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK)
            Exit Sub
        End If
        jgstokhatalariform.ShowDialog()
        jgstokhatalariform.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the same error dialog, but checks only that the grid has rows, not the error lists.
    ''' </summary>
    Private Sub stokmenustokhatalari_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenustokhatalari.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        jgstokhatalariform.ShowDialog()
        jgstokhatalariform.Dispose()
    End Sub

    Private Sub stokmenusec_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenusec.ItemClick
        ' Marks only the focused row as chosen; SEC holds the string "1" for chosen and "0" for
        ' not.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
    End Sub

    Private Sub stokmenutumsec_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenutumsec.ItemClick
        For i = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next
        GridView1.RefreshData()
    End Sub
    Private Sub stokmanuseckaldir_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmanuseckaldir.ItemClick
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
    End Sub
    ''' <summary>
    ''' Chooses exactly the rows that hatakontrol found missing in the database (VAR "0") and clears
    ''' the choice on all others.
    ''' </summary>
    Private Sub stokmenulogodaolmayan_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenulogodaolmayan.ItemClick
        For i = 0 To GridView1.RowCount - 1
            If GridView1.GetRowCellValue(i, "VAR") = "0" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub stokmenutumseckaldir_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenutumseckaldir.ItemClick
        For i = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "0")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub stokmenuyazdir_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenuyazdir.ItemClick
        GridView1.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Deletes without a confirmation prompt, unlike BarLargeButtonItem6.
    ''' </summary>
    Private Sub stokmenusil_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenusil.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        GridView1.DeleteSelectedRows()
        GridView1.RefreshData()
    End Sub

    Private Sub xmlkaydetbuton_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        xmlkaydetme()
    End Sub
    Private Sub stokmenuxmlkaydet_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles stokmenuxmlkaydet.ItemClick
        xmlkaydetme()
    End Sub
    ''' <summary>
    ''' Checks the preconditions and gets the target file name. It does not write the XML itself; it
    ''' opens the progress form with yer set to "xmlyap". It needs a loaded stock XML, at least one
    ''' data row and at least one row with SEC "1".
    ''' </summary>
    Sub xmlkaydetme()
        If stokxmlyolu = "" Then
            XtraMessageBox.Show("Stok Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim varvarmi As Integer = 0
        ' Scans every data row; any single SEC "1" is enough to go on.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                varvarmi = 1
            End If
        Next
        If varvarmi = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim str As String = ""
        Try
            ' The last used save directory is kept as plain text in liste\stoksavepath.xml under
            ' the startup folder. A missing or unreadable file is ignored and the dialog opens in
            ' its default place.
            str = File.ReadAllText(Application.StartupPath & "\liste\stoksavepath.xml", Encoding.Default)
            SaveFileDialog1.InitialDirectory = str
        Catch
        End Try

        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' The default name is day-month-year hour-minute followed by " (Stok Kartları)". The "00"
        ' format only pads, so day 5 becomes "05" and a four-digit year keeps all its digits.
        SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (Stok Kartları)"
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' Guards against an empty name even after OK, so xmladi is never used empty below.
        If xmladi = "" Then Exit Sub

        str = Path.GetDirectoryName(xmladi)
        Try
            ' Stores the chosen directory for next time; a failed write is ignored and does not
            ' stop the export.
            File.WriteAllText(Application.StartupPath & "\liste\stoksavepath.xml", str, Encoding.Default)
        Catch
        End Try
        ' Clears any earlier cancel before the progress run starts, since logoxmlkaydet stops as
        ' soon as this flag is True.
        yuklemeiptal = False
        progresformu.yer = "xmlyap"
        progresAc()

    End Sub
    ''' <summary>
    ''' Writes the rows with SEC "1" into up to two files named from xmladi. Item types go to xmladi
    ''' &amp; "-Malzeme" under ITEMS, and type 30 goes to xmladi &amp; "-Alış hizmet" under
    ''' PURCHASE_SERVICES. A first pass over the grid decides which files are needed, so a file is
    ''' created only if at least one chosen row of its kind exists. Each record is marked DBOP="INS"
    ''' and its values come straight from the grid cells.
    ''' </summary>
    Sub logoxmlkaydet()
        Dim writer As System.Xml.XmlTextWriter = Nothing
        Dim writer2 As System.Xml.XmlTextWriter = Nothing
        Try
            Dim varvarmi As Integer = 0
            Dim varvarmihizmet As Integer = 0
            Dim kartkodu As String = ""
            For i = 0 To GridView1.DataRowCount - 1
                'listede seçilmişlerin içinden hangi tipler var xml oluştutmak için çoksa her biri için xml oluşturacak
                If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                    kartkodu = GridView1.GetRowCellValue(i, "TIP")
                    ' The type list here must match the one used in the writing loop and in
                    ' hatakontrol; otherwise a file could be opened with no records or a chosen
                    ' row skipped.
                    If kartkodu = "30" Then varvarmihizmet = 1
                    If kartkodu = "1" Or kartkodu = "2" Or kartkodu = "3" Or kartkodu = "4" Or kartkodu = "10" Or kartkodu = "11" Or kartkodu = "12" Or kartkodu = "13" Or kartkodu = "20" Or kartkodu = "21" Then
                        varvarmi = 1
                    End If

                End If
            Next

            progresTex("Xml Oluşturuluyor...")
            Dim STOK_TIP As String = ""
            If varvarmi = 1 Then
                ' Encoding.Default writes in the system's default code page, the same encoding
                ' used for the save-path file. WriteStartDocument(True) marks the document
                ' standalone.
                writer = New System.Xml.XmlTextWriter(xmladi & "-Malzeme", System.Text.Encoding.Default)
                writer.WriteStartDocument(True)
                writer.Formatting = System.Xml.Formatting.Indented
                writer.Indentation = 2
                writer.WriteStartElement("ITEMS")
                ' The maximum is DataRowCount - 1 because the loop's last index is that value, so
                ' the bar reaches its end on the final row.
                progresMax(GridView1.DataRowCount - 1)
                For i = 0 To GridView1.DataRowCount - 1
                    Application.DoEvents()
                    progresValue(i)
                    If yuklemeiptal = True Then
                        ' On cancel the writer is closed to release the file, and the method exits
                        ' without the success message or the second file.
                        writer.Close()
                        progresKapat()
                        Exit Sub
                    End If
                    STOK_TIP = GridView1.GetRowCellValue(i, "TIP")
                    If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                        If STOK_TIP = "1" Or STOK_TIP = "2" Or STOK_TIP = "3" Or STOK_TIP = "4" Or STOK_TIP = "10" Or STOK_TIP = "11" Or STOK_TIP = "12" Or STOK_TIP = "13" Or STOK_TIP = "20" Or STOK_TIP = "21" Then
                            writer.WriteStartElement("ITEM")
                            writer.WriteAttributeString("DBOP", "INS")

                            writer.WriteElementString("CARD_TYPE", GridView1.GetRowCellValue(i, "TIP"))
                            writer.WriteElementString("CODE", GridView1.GetRowCellValue(i, "KODU"))
                            writer.WriteElementString("NAME", GridView1.GetRowCellValue(i, "ACK"))
                            writer.WriteElementString("VAT", GridView1.GetRowCellValue(i, "KDV"))
                            writer.WriteElementString("UNITSET_CODE", GridView1.GetRowCellValue(i, "BIRIMSET"))
                            ' Sales VAT (SATKDV) and return VAT (IADKDV) are each written twice:
                            ' to SELVAT/RETURNVAT and to SELPRVAT/RETURNPRVAT.
                            writer.WriteElementString("SELVAT", GridView1.GetRowCellValue(i, "SATKDV"))
                            writer.WriteElementString("RETURNVAT", GridView1.GetRowCellValue(i, "IADKDV"))
                            writer.WriteElementString("SELPRVAT", GridView1.GetRowCellValue(i, "SATKDV"))
                            writer.WriteElementString("RETURNPRVAT", GridView1.GetRowCellValue(i, "IADKDV"))
                            writer.WriteEndElement()
                        End If
                    End If
                Next
                writer.WriteEndElement()
                writer.WriteEndDocument()
                writer.Close()
            End If
            STOK_TIP = ""
            If varvarmihizmet = 1 Then
                ' The service file is written in a second full pass over the grid, after the item
                ' file is closed, with its own progress range.
                writer2 = New System.Xml.XmlTextWriter(xmladi & "-Alış hizmet", System.Text.Encoding.Default)
                writer2.WriteStartDocument(True)
                writer2.Formatting = System.Xml.Formatting.Indented
                writer2.Indentation = 2
                writer2.WriteStartElement("PURCHASE_SERVICES")
                progresMax(GridView1.DataRowCount - 1)
                For i = 0 To GridView1.DataRowCount - 1
                    Application.DoEvents()
                    progresValue(i)
                    If yuklemeiptal = True Then
                        writer2.Close()
                        progresKapat()
                        Exit Sub
                    End If
                    STOK_TIP = GridView1.GetRowCellValue(i, "TIP")
                    If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                        If STOK_TIP = "30" Then
                            writer2.WriteStartElement("SERVICE")
                            writer2.WriteAttributeString("DBOP", "INS")

                            writer2.WriteElementString("CODE", GridView1.GetRowCellValue(i, "KODU"))
                            writer2.WriteElementString("DESCRIPTION", GridView1.GetRowCellValue(i, "ACK"))
                            ' For services the KDV column goes to VAT_PERC, and only the return
                            ' VAT is written, not a sales VAT.
                            writer2.WriteElementString("VAT_PERC", GridView1.GetRowCellValue(i, "KDV"))
                            writer2.WriteElementString("UNITSET_CODE", GridView1.GetRowCellValue(i, "BIRIMSET"))
                            writer2.WriteElementString("RETURNVAT", GridView1.GetRowCellValue(i, "IADKDV"))
                            writer2.WriteEndElement()
                        End If
                    End If
                Next
                writer2.WriteEndElement()
                writer2.WriteEndDocument()
                writer2.Close()
            End If

            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK)
        Catch
            ' Any exception closes whichever writers were opened, closes the progress form and
            ' shows the error description.
            If writer IsNot Nothing Then writer.Close()
            If writer2 IsNot Nothing Then writer2.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
