' Checks imported cheque and promissory-note rows against the database, lets the user mark and
' delete grid rows, and writes the marked rows to an XML file. hatakontrol walks
' konrtoledilendata, fills LHESAP and HESAPACK, sets the HATA flag and reports each problem
' through Hatakaydet into four per-category lists. hataformuac reads those lists to decide whether
' to open the error dialog. xmlkaydetme validates the selection, stores the chosen file name in
' xmladi and opens the progress form with progresformu.yer set to "xmlyap". ceksenetkaydet writes
' xmladi from GridView1, FIBOChqPrnRoll, TransList and ChqPrnInfo, and both loops stop when
' yuklemeiptal becomes True.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Text
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraSplashScreen

Partial Public Class jgceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each row gets up to three checks: an account or bank check chosen by MODUL, then a division
    ''' check, then a salesman check. A row ends with HATA "1" if any of them failed, because the
    ''' checks only ever set the flag. On cancel the method returns before AcceptChanges, so some
    ''' rows stay unchecked.
    ''' </summary>
    Sub hatakontrol()
        ' With Temizle True, Hatakaydet empties all four lists and ignores the category and text,
        ' so CARIHATA here has no effect.
        Hatakaydet(True, CekSenetHatayeri.CARIHATA, "")
        progresTex("Kontrol Ediliyor...")
        progresMax(konrtoledilendata.Rows.Count)
        For i As Integer = 0 To konrtoledilendata.Rows.Count - 1
            ' DoEvents lets a click on the progress form set yuklemeiptal while this loop runs on
            ' the UI thread.
            Application.DoEvents()
            progresValue(i)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' The flag is cleared before the checks so that a row which passes now loses a flag
            ' left from an earlier run.
            konrtoledilendata.Rows(i).Item("HATA") = ""

            ' MODUL "5" rows are looked up as current accounts and "7" rows through the bank
            ' mapping. Any other value skips this step and leaves LHESAP as it was.
            If konrtoledilendata.Rows(i).Item("MODUL") = "5" Then
                Try
                    cmd.Connection = con
                    cmd.Parameters.Clear()
                    ' The table prefix comes from sorgufirmalı and the code is passed as a
                    ' parameter. A code that exists only with CARDTYPE '22' is reported as not
                    ' found.
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE=@kod"
                    cmd.Parameters.AddWithValue("@kod", konrtoledilendata.Rows(i).Item("JHESAP"))
                    rs = cmd.ExecuteReader
                    ' Read moves to the first match, so CODE and DEFINITION_ come from that row.
                    ' HasRows then tells whether any match exists.
                    rs.Read()
                    If rs.HasRows = True Then
                        konrtoledilendata.Rows(i).Item("LHESAP") = rs("CODE").ToString
                        konrtoledilendata.Rows(i).Item("HESAPACK") = rs("DEFINITION_").ToString
                    Else
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        ' Error entries have the shape "<1>key<1>message", which Split turns into
                        ' {"", key, message}. For JHESAP "120" the entry is "<1>120<1>120 Kodlu
                        ' Cari Bulunamadı", and index 2 is what hataformuac shows. Many rows with
                        ' the same missing code add one entry, because Hatakaydet skips exact
                        ' duplicates.
                        Hatakaydet(False, CekSenetHatayeri.CARIHATA, "<1>" & konrtoledilendata.Rows(i).Item("JHESAP") & "<1>" & konrtoledilendata.Rows(i).Item("JHESAP") & " Kodlu Cari Bulunamadı")
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    ' Exceptions use an empty key, so index 2 of the split is the exception
                    ' description.
                    Hatakaydet(False, CekSenetHatayeri.CARIHATA, "<1><1>" & Err.Description)
                    rs.Close()
                End Try

            ElseIf konrtoledilendata.Rows(i).Item("MODUL") = "7" Then
                ' A bank row with an empty JHESAP is neither mapped nor reported.
                If konrtoledilendata.Rows(i).Item("JHESAP") <> "" Then
                    konrtoledilendata.Rows(i).Item("LHESAP") = bankakodubul(konrtoledilendata.Rows(i).Item("JHESAP"))
                    ' An empty result from bankakodubul is taken as "no mapping" and flags the
                    ' row.
                    If konrtoledilendata.Rows(i).Item("LHESAP") = "" Then
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, CekSenetHatayeri.BANKA, "<1>" & konrtoledilendata.Rows(i).Item("JHESAP") & "<1>" & konrtoledilendata.Rows(i).Item("JHESAP") & " J-guar Banka Hesap No Eşleştirmesi Bulunamadı")
                    End If
                End If

            End If

            ' The row's ISYERI is checked only when fisisyeriflag is "1". That matches
            ' ceksenetkaydet, which writes the row's ISYERI only under that flag and uses
            ' fisisyeri otherwise.
            If fisisyeriflag = "1" And konrtoledilendata.Rows(i).Item("ISYERI") <> "" Then
                Try
                    cmd.Connection = con
                    cmd.Parameters.Clear()
                    ' A division passes if any L_CAPIDIV row matches the firm number in Rstfirma
                    ' and the given NR.
                    cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" & Rstfirma & "' AND NR=@isyeri"
                    cmd.Parameters.AddWithValue("@isyeri", konrtoledilendata.Rows(i).Item("ISYERI"))
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = False Then
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, CekSenetHatayeri.ISYERI, "<1>" & konrtoledilendata.Rows(i).Item("ISYERI") & "<1>" & konrtoledilendata.Rows(i).Item("ISYERI") & " Nolu İşyeri Bulunamadı")
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    Hatakaydet(False, CekSenetHatayeri.ISYERI, "<1><1>" & Err.Description)
                    rs.Close()
                End Try
            End If

            ' The salesman is checked for every row with a non-empty SATELEMAN, whatever its
            ' MODUL.
            If konrtoledilendata.Rows(i).Item("SATELEMAN") <> "" Then
                Try
                    cmd.Connection = con
                    cmd.Parameters.Clear()
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE=@satel"
                    cmd.Parameters.AddWithValue("@satel", konrtoledilendata.Rows(i).Item("SATELEMAN"))
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = False Then
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, CekSenetHatayeri.SATEL, "<1>" & konrtoledilendata.Rows(i).Item("SATELEMAN") & "<1>" & konrtoledilendata.Rows(i).Item("SATELEMAN") & " Kodlu Satış Elemanı Bulunamadı")
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    Hatakaydet(False, CekSenetHatayeri.SATEL, "<1><1>" & Err.Description)
                    rs.Close()
                End Try
            End If
        Next

        ' The parameters are cleared so the shared cmd carries no leftover @satel or @isyeri into
        ' its next use. AcceptChanges then commits the HATA, LHESAP and HESAPACK edits as the
        ' table's current state.
        cmd.Parameters.Clear()
        konrtoledilendata.AcceptChanges()
    End Sub

    ''' <summary>
    ''' This delete asks for confirmation first, while the context-menu delete in carimenusil
    ''' removes the selected rows at once.
    ''' </summary>
    Private Sub BarLargeButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim secimsoru As DialogResult = XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If secimsoru = DialogResult.Yes Then
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If
    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuac()
    End Sub
    ''' <summary>
    ''' Nothing is checked until a cheque/note XML path is set. The joined message text in hatalar
    ''' is used here only to test whether any list holds an entry, and it is not passed to the
    ''' dialog.
    ''' </summary>
    Sub hataformuac()
        If ceksenetxmlyolu = "" Then
            XtraMessageBox.Show("Çek/Senet Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim hatalar As String = ""
            For i As Integer = 0 To CEKSENETCARIHATALIST.Count - 1
                ' Index 2 needs two "<1>" markers, and every entry hatakontrol adds has them.
                hatalar = hatalar & Split(CEKSENETCARIHATALIST(i), "<1>")(2) & vbCrLf
            Next
            For i As Integer = 0 To CEKSENETISYERIHATALIST.Count - 1
                hatalar = hatalar & Split(CEKSENETISYERIHATALIST(i), "<1>")(2) & vbCrLf
            Next
            For i As Integer = 0 To CEKSENETSATELHATALIST.Count - 1
                hatalar = hatalar & Split(CEKSENETSATELHATALIST(i), "<1>")(2) & vbCrLf
            Next
            For i As Integer = 0 To CEKSENETBANKAHATALIST.Count - 1
                hatalar = hatalar & Split(CEKSENETBANKAHATALIST(i), "<1>")(2) & vbCrLf
            Next

            If hatalar = "" Then
                XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
                Exit Sub
            End If

            ' The dialog is disposed after it closes, so the next access to the default form
            ' instance creates a new form.
            jgceksenethatalariform.ShowDialog()
            jgceksenethatalariform.Dispose()
        End If
    End Sub

    Private Sub carimenucarihatalari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenucarihatalari.ItemClick
        hataformuac()
    End Sub

    Private Sub carimenusec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusec.ItemClick
        ' SEC holds the strings "1" and "0", and xmlkaydetme and ceksenetkaydet compare against
        ' "1" as a string.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
    End Sub

    Private Sub carimenutumsec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumsec.ItemClick
        ' This sets SEC on row handles 0 to RowCount-1 and then refreshes the view once, rather
        ' than after every row.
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
            Exit Sub
        End If
        GridView1.DeleteSelectedRows()
        GridView1.RefreshData()
    End Sub

    Private Sub xmlkaydetbuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        xmlkaydetme()
    End Sub

    Private Sub carimenulogoxmlkaydet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenulogoxmlkaydet.ItemClick
        xmlkaydetme()
    End Sub

    ''' <summary>
    ''' Three guards must pass: a file has been read, the grid has data rows, and at least one row
    ''' has SEC "1". Then the user picks a file, its folder is remembered, and the progress form
    ''' opens. The export itself happens in ceksenetkaydet, which reads xmladi.
    ''' </summary>
    Sub xmlkaydetme()
        If ceksenetxmlyolu = "" Then
            XtraMessageBox.Show("Çek/Senet Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim secili As Integer = 0
        ' The loop does not stop early. Any single row with SEC "1" is enough to continue.
        For i As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                secili = 1
            End If
        Next
        If secili = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." + vbCrLf + "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dosyayolu As String = ""
        Try
            ' The last used folder is stored as plain text in liste\ceksenetsavepath.xml. If the
            ' file is missing or unreadable the error is swallowed and the dialog keeps its own
            ' start folder.
            dosyayolu = System.IO.File.ReadAllText(Application.StartupPath & "\liste\ceksenetsavepath.xml", System.Text.Encoding.Default)
            SaveFileDialog1.InitialDirectory = dosyayolu
        Catch
        End Try
        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' The default name is day-month-year hour-minute with two-digit padding. For example, day
        ' 5, month 3, hour 14 and minute 7 give "05-03-<year> 14-07 (ÇekSenet Fişleri)". The year
        ' keeps all its digits, because "00" is only a minimum width.
        SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") + " (ÇekSenet Fişleri)"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        If xmladi = "" Then Exit Sub

        ' Only the folder part of the chosen path is saved, so the next dialog opens there.
        dosyayolu = Path.GetDirectoryName(xmladi)

        Try
            ' A failed write of the folder file is ignored and only affects where the next dialog
            ' starts.
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\ceksenetsavepath.xml", dosyayolu, System.Text.Encoding.Default)
        Catch
        End Try

        ' The cancel flag is reset before the progress form opens, so a cancel from an earlier run
        ' does not stop this export.
        yuklemeiptal = False
        progresformu.yer = "xmlyap"
        progresAc()
    End Sub

    ''' <summary>
    ''' Each grid row with SEC "1" is matched by REF to roll rows in FIBOChqPrnRoll whose
    ''' Op_Statusvalue is '1'. Each match becomes one CHQPN_ROLL insert. Its TRANSACTIONS come from
    ''' TransList rows with BOStatusvalue '1' and the same RollRefvalue. Each transaction's note
    ''' details come from ChqPrnInfo.
    ''' </summary>
    Sub ceksenetkaydet()
        progresTex("Xml Oluşturuluyor.")
        progresMax(GridView1.DataRowCount - 1)
        Dim write As XmlTextWriter = Nothing
        Try
            ' The file uses the system default ANSI encoding, and WriteStartDocument(True)
            ' declares it standalone.
            write = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
            write.WriteStartDocument(True)
            write.Formatting = Formatting.Indented
            write.Indentation = 2
            write.WriteStartElement("CQPN_ROLLS")

            For i As Integer = 0 To GridView1.DataRowCount - 1
                Application.DoEvents()
                progresValue(i)
                ' On cancel the writer is closed and the method returns without the success
                ' message. Whatever was written so far stays in the file.
                If yuklemeiptal = True Then
                    write.Close()
                    progresKapat()
                    Exit Sub
                End If
                If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                    ' A grid row can produce several CHQPN_ROLL elements, or none if no roll row
                    ' has its REF.
                    Dim rolllookup() As DataRow = FIBOChqPrnRoll.Select("Op_Statusvalue ='1' And Internal_Referencevalue='" & GridView1.GetRowCellValue(i, "REF").ToString & "'")
                    For Each rldr As DataRow In rolllookup
                        write.WriteStartElement("CHQPN_ROLL")

                        write.WriteAttributeString("DBOP", "INS")

                        write.WriteElementString("TYPE", rldr("FTypevalue").ToString)

                        ' Only the last 8 characters of the number are written. For example,
                        ' "0000012345678" becomes "12345678".
                        write.WriteElementString("NUMBER", rldr("FNumbervalue").ToString.Substring(rldr("FNumbervalue").ToString.Length - 8))

                        write.WriteElementString("MASTER_MODULE", rldr("Master_Modulevalue").ToString)

                        ' The account code comes from the grid's LHESAP, which hatakontrol filled,
                        ' and not from the roll row.
                        write.WriteElementString("MASTER_CODE", GridView1.GetRowCellValue(i, "LHESAP").ToString)

                        If fisozkod <> "" Then
                            write.WriteElementString("AUXIL_CODE", fisozkod)
                        End If

                        If fisyetkod <> "" Then
                            write.WriteElementString("AUTH_CODE", fisyetkod)
                        End If

                        write.WriteElementString("DATE", tarihduzelt(GridView1.GetRowCellValue(i, "TARIH").ToString))

                        ' DIVISION is the row's ISYERI when fisisyeriflag is "1" and the global
                        ' fisisyeri otherwise. The element is left out when the chosen value is
                        ' empty.
                        If fisisyeriflag = "1" Then
                            If GridView1.GetRowCellValue(i, "ISYERI") <> "" Then
                                write.WriteElementString("DIVISION", GridView1.GetRowCellValue(i, "ISYERI").ToString)
                            End If
                        Else
                            If fisisyeri <> "" Then
                                write.WriteElementString("DIVISION", fisisyeri)
                            End If
                        End If

                        write.WriteElementString("TOTAL", rldr("Totalvalue").ToString)

                        ' The exchange rate is fixed at 1, so TC_TOTAL repeats TOTAL.
                        write.WriteElementString("TC_XRATE", "1")

                        write.WriteElementString("TC_TOTAL", rldr("Totalvalue").ToString)

                        write.WriteElementString("NOTES1", "")

                        write.WriteElementString("CREATED_BY", "1")

                        write.WriteElementString("DATE_CREATED", tarihduzelt(Now))

                        ' Hour, Minute and Second return integers, which are written unpadded, so
                        ' 9 o'clock becomes "9".
                        write.WriteElementString("HOUR_CREATED", Hour(Now))
                        write.WriteElementString("MIN_CREATED", Minute(Now))
                        write.WriteElementString("SEC_CREATED", Second(Now))

                        If rldr("SalePersonRefCode").ToString <> "" Then
                            write.WriteElementString("SALESMAN_CODE", rldr("SalePersonRefCode").ToString)
                        End If


                        write.WriteStartElement("TRANSACTIONS")

                        ' The REF from the grid row links transactions to their roll. The same
                        ' transactions are written under each roll row that matches that REF.
                        Dim translist2() As DataRow = TransList.Select("BOStatusvalue = '1' AND RollRefvalue='" & GridView1.GetRowCellValue(i, "REF") & "'")

                        For Each trnsdr As DataRow In translist2

                            write.WriteStartElement("TRANSACTION")

                            write.WriteElementString("TYPE", trnsdr("DocTypevalue").ToString)

                            ' Several ChqPrnInfo matches write repeated NUMBER, OWING, ACCOUNT_NO,
                            ' SERIAL_NR and TAX_NR elements inside one TRANSACTION. No match
                            ' writes none of them.
                            Dim ChqPromNotelookup() As DataRow = ChqPrnInfo.Select("Internal_Referencevalue = '" & trnsdr("ChequePromNoteRefvalue").ToString & "'")

                            For Each chqrow As DataRow In ChqPromNotelookup
                                write.WriteElementString("NUMBER", chqrow("FNumbervalue").ToString.Substring(chqrow("FNumbervalue").ToString.Length - 8))

                                write.WriteElementString("OWING", chqrow("Owingvalue").ToString)

                                write.WriteElementString("ACCOUNT_NO", chqrow("CustBankAccountNovalue").ToString)

                                write.WriteElementString("SERIAL_NR", chqrow("Serial_Numbervalue").ToString)

                                write.WriteElementString("TAX_NR", "")
                            Next

                            ' These elements are always written, and always empty, for every
                            ' transaction.
                            write.WriteElementString("BANK_TITLE", "")
                            write.WriteElementString("AUXIL_CODE", "")
                            write.WriteElementString("AUTH_CODE", "")
                            write.WriteElementString("CITY", "")
                            write.WriteElementString("INFORMANT", "")
                            write.WriteElementString("DIVISION_NO", "")
                            write.WriteElementString("GUARANTOR", "")

                            If fisisyeriflag = "1" Then
                                If GridView1.GetRowCellValue(i, "ISYERI") <> "" Then
                                    write.WriteElementString("DIVISION", GridView1.GetRowCellValue(i, "ISYERI").ToString)
                                End If
                            Else
                                If fisisyeri <> "" Then
                                    write.WriteElementString("DIVISION", fisisyeri)
                                End If
                            End If

                            write.WriteElementString("DUE_DATE", tarihduzelt(trnsdr("DueDatevalue").ToString))

                            write.WriteElementString("DATE", tarihduzelt(trnsdr("FDatevalue").ToString))

                            write.WriteElementString("AMOUNT", trnsdr("Amountvalue").ToString)

                            write.WriteElementString("TC_XRATE", "1")

                            write.WriteElementString("TC_AMOUNT", trnsdr("Amountvalue").ToString)

                            write.WriteElementString("CREATED_BY", "1")
                            write.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                            write.WriteElementString("HOUR_CREATED", Hour(Now))
                            write.WriteElementString("MIN_CREATED", Minute(Now))
                            write.WriteElementString("SEC_CREATED", Second(Now))

                            write.WriteElementString("TRANS_STATUS", trnsdr("TrStatusvalue").ToString)

                            ' The transaction's salesman is taken from the parent roll row, so
                            ' every transaction of a roll shares it.
                            If rldr("SalePersonRefCode").ToString <> "" Then
                                write.WriteElementString("SALESMAN_CODE", rldr("SalePersonRefCode").ToString)
                            End If


                            ' The three closes must mirror the start calls: TRANSACTION here, then
                            ' TRANSACTIONS, then CHQPN_ROLL.
                            write.WriteEndElement()
                        Next

                        write.WriteEndElement()

                        write.WriteEndElement()
                    Next
                End If
            Next

            ' This closes the CQPN_ROLLS root that was opened before the loop.
            write.WriteEndElement()
            write.WriteEndDocument()
            write.Close()
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
        Catch
            progresKapat()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbCrLf & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If write IsNot Nothing Then
                Try
                    write.Close()
                Catch
                End Try
            End If
        End Try

    End Sub

    ''' <summary>
    ''' With Temizle True, all four lists are emptied and the other arguments are ignored. Otherwise
    ''' the text goes into the list for its category, unless that exact string is already there. A
    ''' category other than the four listed adds nothing. Any exception is shown in a message box
    ''' instead of propagating.
    ''' </summary>
    Sub Hatakaydet(Temizle As Boolean, Hatayerleri As CekSenetHatayeri, hata As String)
        Try
            If Temizle = True Then
                CEKSENETCARIHATALIST.Clear()
                CEKSENETISYERIHATALIST.Clear()
                CEKSENETSATELHATALIST.Clear()
                CEKSENETBANKAHATALIST.Clear()
            Else
                If Hatayerleri = CekSenetHatayeri.CARIHATA Then
                    If Not CEKSENETCARIHATALIST.Contains(hata) Then
                        CEKSENETCARIHATALIST.Add(hata)
                    End If
                End If
                If Hatayerleri = CekSenetHatayeri.ISYERI Then
                    If Not CEKSENETISYERIHATALIST.Contains(hata) Then
                        CEKSENETISYERIHATALIST.Add(hata)
                    End If
                End If
                If Hatayerleri = CekSenetHatayeri.SATEL Then
                    If Not CEKSENETSATELHATALIST.Contains(hata) Then
                        CEKSENETSATELHATALIST.Add(hata)
                    End If
                End If
                If Hatayerleri = CekSenetHatayeri.BANKA Then
                    If Not CEKSENETBANKAHATALIST.Contains(hata) Then
                        CEKSENETBANKAHATALIST.Add(hata)
                    End If
                End If
            End If
        Catch
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
