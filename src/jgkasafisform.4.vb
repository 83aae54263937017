' Imports a safe-deposit slip XML file into in-memory tables, checks each slip's lines against
' database and kasalist lookups, and shows slips and lines in two grids. kasafisxmloku flattens
' the attributes of each child element into columns of kasafisdata (slips) and kasafissatirdata
' (lines), then calls kasafisyukle to copy slips with BOStatusvalue 1 into FATURA.KASAFIS.
' kasafisaramayukle copies those rows into konrtoledilendata, runs hatakontrol, binds GridControl1
' and shows the error summary. Selecting a slip makes satiryukle fill GridControl2 with the lines
' whose SlipRefvalue equals the slip's REF. Long loops call Application.DoEvents and poll the
' shared yuklemeiptal flag, closing the progress form and stopping when it is set.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.Xml

Partial Public Class jgkasafisform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Resets the progress form's yer marker, text and bar before closing it, so the next progresAc
    ''' starts clean; every cancel path and the end of kasafisaramayukle come through here.
    ''' </summary>
    Public Sub progresKapat()
        progresformu.yer = ""
        progresTex("")
        progresValue(0)
        progresformu.Close()
    End Sub

    ''' <summary>
    ''' Maps a returned string to the matching step. "iptal" only raises yuklemeiptal, which the
    ''' running loops poll between rows, so cancelling takes effect at their next check. Unknown
    ''' strings are ignored.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)
        'Progres bar geri dönüşlerini yakalamak için yaptık
        If value = "kasafisokubasla" Then
            kasafisxmloku()
        End If
        If value = "kasafisyukle" Then
            kasafisyukle()
        End If
        If value = "xmlyap" Then
            kasanakitfiskaydet()
        End If

        If value = "iptal" Then
            yuklemeiptal = True
        End If
    End Sub
    Public Sub kasafisxmloku()
        ' Rebuilds both staging tables from scratch on each read, so columns added for a previous
        ' file do not carry over into the next one.
        kasafisdata.Columns.Clear()
        ' These columns are declared up front so that kasafisyukle and hatakontrol can read or
        ' write them even when the XML lacks them. SlipRefvalue, and the slips' BOStatusvalue, are
        ' not declared here and exist only if the file has them.
        kasafisdata.Columns.Add("ID")
        kasafisdata.Columns.Add("FISNO")
        kasafisdata.Columns.Add("KASAKOD")
        kasafisdata.Columns.Add("HATA")
        kasafisdata.Columns.Add("Referencevalue")
        kasafisdata.Columns.Add("FNumbervalue")
        kasafisdata.Columns.Add("FDatevalue")
        kasafisdata.Columns.Add("Debitvalue")
        kasafisdata.Columns.Add("Notesvalue")
        kasafisdata.Columns.Add("CardRefCode")
        kasafisdata.Columns.Add("OrgUnitRefvalue")

        kasafissatirdata.Columns.Clear()
        kasafissatirdata.Columns.Add("ID")
        kasafissatirdata.Columns.Add("UNVAN")
        kasafissatirdata.Columns.Add("FISNO")
        kasafissatirdata.Columns.Add("KASAKOD")
        kasafissatirdata.Columns.Add("HATA")
        kasafissatirdata.Columns.Add("Referencevalue")
        kasafissatirdata.Columns.Add("TransTypevalue")
        kasafissatirdata.Columns.Add("ARPRefCode")
        kasafissatirdata.Columns.Add("TransNumbervalue")
        kasafissatirdata.Columns.Add("CardRefCode")
        kasafissatirdata.Columns.Add("Amountvalue")
        kasafissatirdata.Columns.Add("SalePersonRefCode")
        kasafissatirdata.Columns.Add("BOStatusvalue")

        kasafisdata.Rows.Clear()
        kasafissatirdata.Rows.Clear()

        GridControl1.DataSource = Nothing
        GridControl2.DataSource = Nothing
        Dim satirsay As Integer = 0
        Dim newRow As DataRow
        Dim satirsaysatir As Integer = 0
        ' Clearing the filter makes the kasafisyukle call at the end load every slip with
        ' BOStatusvalue 1, not a subset left by an earlier arabul.
        kasafisbulquery = ""


        progresTex("Okunuyor...")
        ' Two phases, slips then lines; progresValue(1) and progresValue(2) mark the end of each.
        progresMax(2)
        Application.DoEvents()
        Try
            'xml dosyası okunuyor
            Dim xDocument = New XmlDocument()
            ' Any failure from here on, including a malformed file or a non-numeric FDate, lands
            ' in the outer Catch, which empties kasafisxmlyolu so later actions report that no
            ' file was read.
            xDocument.Load(kasafisxmlyolu)

            ' Each slip element becomes one row with a 1-based ID. Only attributes of its direct
            ' child elements are read, named element name plus attribute name: element FNumber
            ' with attribute value " 42 " becomes column FNumbervalue holding "42". Unseen columns
            ' are added on the fly, so a slip lacking an element keeps DBNull there.
            For Each GENXml As XmlElement In xDocument.SelectNodes("//FIBOSafeDepositSlipExchange")
                satirsay = satirsay + 1
                newRow = kasafisdata.NewRow()
                newRow("ID") = satirsay
                kasafisdata.Rows.Add(newRow)
                For i As Integer = 0 To GENXml.ChildNodes.Count - 1
                    If GENXml.ChildNodes.Item(i).NodeType = XmlNodeType.Element Then
                        For Each Xat As XmlAttribute In GENXml.ChildNodes.Item(i).Attributes
                            If Not kasafisdata.Columns.Contains(GENXml.ChildNodes.Item(i).Name & Xat.Name) Then
                                kasafisdata.Columns.Add(GENXml.ChildNodes.Item(i).Name & Xat.Name)
                            End If
                            ' FDate is the only slip value that is converted, by passing its
                            ' attribute through CLng into jaguartarihinidatedonustur; a
                            ' non-numeric value throws and ends the whole read.
                            If GENXml.ChildNodes.Item(i).Name & Xat.Name = "FDatevalue" Then
                                kasafisdata.Rows(kasafisdata.Rows.Count - 1).Item(GENXml.ChildNodes.Item(i).Name & Xat.Name) = jaguartarihinidatedonustur(CLng(Xat.Value))
                            Else
                                kasafisdata.Rows(kasafisdata.Rows.Count - 1).Item(GENXml.ChildNodes.Item(i).Name & Xat.Name) = Trim(Xat.Value)
                            End If
                        Next
                    End If
                Next
            Next
            Application.DoEvents()
            progresValue(1)
            ' The flag is polled only between phases, because the element loops do not check it.
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' Lines are matched anywhere below a slip's lines element and numbered by their own
            ' counter from 1, independent of slip IDs; they are tied back to a slip only through
            ' their SlipRefvalue column.
            For Each GENXml As XmlElement In xDocument.SelectNodes("//FIBOSafeDepositSlipExchange//lines//FIBOSafeDepositTrans")
                satirsaysatir = satirsaysatir + 1
                newRow = kasafissatirdata.NewRow()
                newRow("ID") = satirsaysatir
                kasafissatirdata.Rows.Add(newRow)
                For i As Integer = 0 To GENXml.ChildNodes.Count - 1
                    If GENXml.ChildNodes.Item(i).NodeType = XmlNodeType.Element Then

                        For Each Xat As XmlAttribute In GENXml.ChildNodes.Item(i).Attributes
                            If Not kasafissatirdata.Columns.Contains(GENXml.ChildNodes.Item(i).Name & Xat.Name) Then
                                kasafissatirdata.Columns.Add(GENXml.ChildNodes.Item(i).Name & Xat.Name)
                            End If
                            ' Line values are trimmed, but none is converted.
                            kasafissatirdata.Rows(kasafissatirdata.Rows.Count - 1).Item(GENXml.ChildNodes.Item(i).Name & Xat.Name) = Trim(Xat.Value)
                        Next
                    End If
                Next
            Next
            Application.DoEvents()
            progresValue(2)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' Errors from the load step are swallowed here, so they never show the read-error
            ' message; kasafisyukle reports its own failures.
            Try
                kasafisyukle()
            Catch
            End Try

        Catch
            kasafisxmlyolu = ""
            GridControl1.DataSource = Nothing
            progresKapat()
            XtraMessageBox.Show("Xml Okuma Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub
    ''' <summary>
    ''' Linear scan of kasalist that returns lkod from the first row whose jkod equals jkodu. It
    ''' returns an empty string when nothing matches or the scan fails, and callers treat empty as
    ''' no mapping.
    ''' </summary>
    Public Function kasakodubul(jkodu As String) As String
        Dim kasakod As String = ""
        Try
            Dim SAY As Integer
            For SAY = 0 To kasalist.Rows.Count - 1
                If kasalist.Rows(SAY)("jkod") = jkodu Then
                    kasakod = kasalist.Rows(SAY)("lkod")
                    Return kasakod
                End If
            Next
        Catch
            XtraMessageBox.Show("Kasa Kodu Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        Return ""
    End Function
    ''' <summary>
    ''' Copies qualifying slips into FATURA.KASAFIS under the grid's column names. The filter is
    ''' BOStatusvalue = '1' followed by kasafisbulquery, which is empty after kasafisxmloku or an
    ''' AND Referencevalue IN list after arabul. BOStatusvalue is not a declared slip column, so a
    ''' file whose slips lack it makes Select throw and ends in the load-error message.
    ''' </summary>
    Public Sub kasafisyukle()
        If kasafisxmlyolu = "" Then
            XtraMessageBox.Show("Kasa Fiş Dosyası Seçiniz..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        progresTex("Yükleniyor...")
        Try
            ayaryukle()
            FATURA.KASAFIS.Clear()
            FATURA.KASAFIS.Rows.Clear()
            GridControl1.DataSource = Nothing
            FATURA.KASAFISSATIR.Clear()
            FATURA.KASAFISSATIR.Rows.Clear()
            GridControl2.DataSource = Nothing

            Dim enegerow As DataRow
            Dim satirid As Integer = 0
            Dim FDataRow() As DataRow = kasafisdata.Select("BOStatusvalue = '1'" & kasafisbulquery)

            ' The bar counts slips, one step per copied row.
            progresMax(FDataRow.Count)
            For Each genelrow As DataRow In FDataRow
                Application.DoEvents()
                satirid = satirid + 1
                progresValue(satirid)

                ' Cancelling here leaves FATURA.KASAFIS partly filled and both grids unbound.
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                Application.DoEvents()
                enegerow = FATURA.KASAFIS.NewRow
                enegerow("ID") = genelrow("ID").ToString
                ' Each slip starts unselected with no error flag. hatakontrol later sets HATA on
                ' the copy in konrtoledilendata, not on this table.
                enegerow("SEC") = "0"
                enegerow("HATA") = ""

                enegerow("REF") = genelrow("Referencevalue").ToString
                enegerow("FISNO") = genelrow("FNumbervalue").ToString
                enegerow("TARIH") = genelrow("FDatevalue").ToString
                enegerow("TUTAR") = genelrow("Debitvalue").ToString
                enegerow("GENACK") = genelrow("Notesvalue").ToString
                enegerow("JKASAKOD") = genelrow("CardRefCode").ToString
                ' KASAKOD is still empty at this point because nothing fills it in kasafisdata;
                ' hatakontrol fills it on the copy from the lines' CardRefCode.
                enegerow("KASAKOD") = genelrow("KASAKOD").ToString
                enegerow("ISYERI") = genelrow("OrgUnitRefvalue").ToString
                FATURA.KASAFIS.Rows.Add(enegerow)
            Next
            Try
                kasafisaramayukle("") ' KASAFIS already holds only the rows kasafisbulquery matched.
            Catch

            End Try
        Catch
            kasafisxmlyolu = ""
            progresKapat()
            XtraMessageBox.Show("Xml Yükleme Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Replaces konrtoledilendata with a fresh copy of the FATURA.KASAFIS rows matching query (an
    ''' empty query matches all), then checks, binds and summarises it. CopyToDataTable throws when
    ''' no row matches, which leads to the no-records message. Because it is a copy, checks and grid
    ''' edits change konrtoledilendata only.
    ''' </summary>
    Public Sub kasafisaramayukle(query As String)
        konrtoledilendata.Columns.Clear()
        konrtoledilendata.Clear()
        Try
            konrtoledilendata = FATURA.KASAFIS.Select(query).CopyToDataTable()
            Try
                ' A failing check still lets the grid bind.
                hatakontrol()
            Catch
            End Try

            GridControl1.DataSource = konrtoledilendata
            GridControl1.Refresh()
            GridControl1.RefreshDataSource()
            progresKapat()
            ' The error summary opens straight after every load.
            hataformuac()

        Catch
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Both a click and a selection change reload the lines grid for the focused slip.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        satiryukle()
    End Sub

    Private Sub GridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        satiryukle()
    End Sub

    ''' <summary>
    ''' Fills FATURA.KASAFISSATIR with the lines whose SlipRefvalue equals the focused slip's REF.
    ''' Single quotes are doubled so the value stays one literal: REF 17 gives BOStatusvalue ='1'
    ''' And SlipRefvalue='17'. HATA, UNVAN and KASAKOD show what hatakontrol last wrote on
    ''' kasafissatirdata and are blank before any check.
    ''' </summary>
    Public Sub satiryukle()

        FATURA.KASAFISSATIR.Clear()
        FATURA.KASAFISSATIR.Rows.Clear()

        Dim enegerow As DataRow

        For Each genelrow As DataRow In kasafissatirdata.Select("BOStatusvalue ='1' And SlipRefvalue='" & Convert.ToString(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF")).Replace("'", "''") & "'")
            enegerow = FATURA.KASAFISSATIR.NewRow
            enegerow("ID") = genelrow("ID").ToString
            enegerow("HATA") = genelrow("HATA").ToString
            enegerow("REF") = genelrow("Referencevalue").ToString
            enegerow("TIP") = genelrow("TransTypevalue")
            enegerow("CRKOD") = genelrow("ARPRefCode").ToString
            enegerow("FISNO") = genelrow("TransNumbervalue").ToString
            enegerow("UNVAN") = genelrow("UNVAN").ToString
            enegerow("JKASAKOD") = genelrow("CardRefCode").ToString
            enegerow("KASAKOD") = genelrow("KASAKOD").ToString
            enegerow("TUTAR") = genelrow("Amountvalue").ToString
            ' The XML supplies no receipt number, so the column starts blank.
            enegerow("MAKBUZNO") = ""
            enegerow("SATEL") = genelrow("SalePersonRefCode").ToString
            FATURA.KASAFISSATIR.Rows.Add(enegerow)
        Next
        GridControl2.DataSource = FATURA.KASAFISSATIR
    End Sub
    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub
    ''' <summary>
    ''' Narrows the loaded slips with a filter chosen in jgkasafisbulform, then reloads them through
    ''' the progress form.
    ''' </summary>
    Public Sub arabul()
        If kasafisxmlyolu = "" Then
            XtraMessageBox.Show("Kasa Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        kasafisbulquery = ""
        ' Once the dialog closes, kasafisaramatamam decides whether to continue. kasafisbulquery
        ' holds a fragment appended straight after BOStatusvalue = '1', so it has to begin with
        ' its own connective such as AND.
        jgkasafisbulform.ShowDialog()

        If kasafisaramatamam = False Then
            Exit Sub
        End If

        Dim ssssdfd As String = ""

        Try

            Dim messagechck As DataRow()
            ' The fragment filters lines, not slips. The SlipRefvalue of each matching line is
            ' collected, each with a leading comma.
            messagechck = kasafissatirdata.Select("BOStatusvalue = '1'" & kasafisbulquery)
            For Each enegerowsatir As DataRow In messagechck
                ssssdfd = ssssdfd & "," & enegerowsatir("SlipRefvalue").ToString
            Next
            If ssssdfd = "" Then
                XtraMessageBox.Show("Kayıt Bulunamadı." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' Mid from position 2 drops the leading comma, turning the line filter into a slip
            ' filter. Lines from slips 5, 5 and 9 give ",5,5,9" and then AND Referencevalue
            ' IN(5,5,9); repeated references do no harm inside IN. kasafisyukle applies this
            ' value.
            kasafisbulquery = " AND Referencevalue IN(" & Mid(ssssdfd, 2, Len(ssssdfd)) & ")"
        Catch
            XtraMessageBox.Show("Kayıt Bulunamadı." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        ' Clears any earlier cancel so the new run is not stopped at once. yer is set to the same
        ' string that ProgressGeridonus routes to kasafisyukle.
        yuklemeiptal = False
        progresformu.yer = "kasafisyukle"
        progresAc()
    End Sub

    ''' <summary>
    ''' Checks each slip in konrtoledilendata by examining its lines in kasafissatirdata. Any failed
    ''' lookup sets HATA to 1 on both the line and its slip and is recorded through Hatakaydet as
    ''' &lt;1&gt;key&lt;1&gt;message. A slip with no active lines gets no checks and keeps an empty
    ''' HATA. Flags are cleared before each slip is checked, so a rerun reflects only the current
    ''' data.
    ''' </summary>
    Public Sub hatakontrol()

        ' Called once with True before any row is checked; each error found later is passed with
        ' False.
        Hatakaydet(True, jgkasafisform.KasafisHatayeri.CARIHATA, "")
        progresTex("Kontrol Ediliyor...")
        progresMax(konrtoledilendata.Rows.Count)
        Try

            For sayi As Integer = 0 To konrtoledilendata.Rows.Count - 1
                Application.DoEvents()
                progresValue(sayi)
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If

                ' Slip and line are joined on the slip's trimmed REF against the line's
                ' SlipRefvalue.
                Dim filterrule As String = "BOStatusvalue = '1' AND SlipRefvalue='" & Trim(konrtoledilendata.Rows(sayi).Item("REF").ToString) & "'"

                Dim genelrows As DataRow() = kasafissatirdata.Select(filterrule)
                konrtoledilendata.Rows(sayi)("HATA") = ""
                For Each genelrow As DataRow In genelrows
                    genelrow("HATA") = ""

                    'hatalarda Kontrol Başlıyor
                    'cari kontrol
                    If genelrow("ARPRefCode").ToString <> "" Then
                        Try
                            ' cmd, con and rs are shared by all checks. Parameters are cleared and
                            ' the reader is closed after each query, so the next query can reuse
                            ' the command.
                            cmd.Connection = con
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@kod", genelrow("ARPRefCode").ToString)
                            ' The table name is built from sorgufirmalı; only the code is passed
                            ' as a parameter.
                            cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE=@kod"
                            rs = cmd.ExecuteReader()
                            rs.Read()
                            If rs.HasRows Then
                                genelrow("UNVAN") = rs("DEFINITION_").ToString
                            Else
                                konrtoledilendata.Rows(sayi)("HATA") = "1"
                                genelrow("HATA") = "1"
                                ' The message text goes after the second <1> marker, which is
                                ' where hataformuac reads it.
                                Hatakaydet(False, jgkasafisform.KasafisHatayeri.CARIHATA, "<1>" & genelrow("ARPRefCode").ToString & "<1>" & genelrow("ARPRefCode").ToString & " Kodlu Cari Bulunamadı")
                            End If
                            rs.Close()
                        Catch
                            konrtoledilendata.Rows(sayi)("HATA") = "1"
                            genelrow("HATA") = "1"
                            Hatakaydet(False, jgkasafisform.KasafisHatayeri.CARIHATA, "<1><1>" & Err.Description)
                            rs.Close()
                        End Try
                    End If

                    'İş yeri KONTROLLERİ
                    If fisisyeriflag = "1" And Trim(konrtoledilendata.Rows(sayi)("ISYERI").ToString) <> "" Then

                        Try
                            cmd.Connection = con
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@nr", Trim(konrtoledilendata.Rows(sayi)("ISYERI").ToString))
                            cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" & Rstfirma & "' AND NR=@nr"
                            rs = cmd.ExecuteReader()
                            rs.Read()
                            If Not rs.HasRows Then
                                konrtoledilendata.Rows(sayi)("HATA") = "1"
                                genelrow("HATA") = "1"
                                Hatakaydet(False, jgkasafisform.KasafisHatayeri.ISYERI, "<1>" & Trim(konrtoledilendata.Rows(sayi)("ISYERI").ToString) & "<1>" & Trim(konrtoledilendata.Rows(sayi)("ISYERI").ToString) & " Nolu İşyeri Bulunamadı")
                            End If
                            rs.Close()
                        Catch
                            konrtoledilendata.Rows(sayi)("HATA") = "1"
                            genelrow("HATA") = "1"
                            Hatakaydet(False, jgkasafisform.KasafisHatayeri.ISYERI, "<1><1>" & Err.Description)
                            rs.Close()
                        End Try
                    End If


                    'satıs elamanı kontrol
                    If Trim(genelrow("SalePersonRefCode").ToString) <> "" Then
                        Try
                            cmd.Connection = con
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@satel", Trim(genelrow("SalePersonRefCode").ToString))
                            cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE=@satel"
                            rs = cmd.ExecuteReader()
                            rs.Read()
                            If Not rs.HasRows Then
                                genelrow("HATA") = "1"
                                konrtoledilendata.Rows(sayi)("HATA") = "1"
                                Hatakaydet(False, jgkasafisform.KasafisHatayeri.SATEL, "<1>" & Trim(genelrow("SalePersonRefCode").ToString) & "<1>" & Trim(genelrow("SalePersonRefCode").ToString) & " Kodlu Satış Elemanı Bulunamadı")
                            End If
                            rs.Close()

                        Catch
                            genelrow("HATA") = "1"
                            konrtoledilendata.Rows(sayi)("HATA") = "1"
                            Hatakaydet(False, jgkasafisform.KasafisHatayeri.SATEL, "<1><1>" & Err.Description)
                            rs.Close()
                        End Try
                    End If

                    'kasa kodu kontrol
                    If Trim(genelrow("CardRefCode").ToString) <> "" Then
                        genelrow("KASAKOD") = kasakodubul(Trim(genelrow("CardRefCode").ToString))
                        konrtoledilendata.Rows(sayi)("KASAKOD") = kasakodubul(Trim(genelrow("CardRefCode").ToString))

                        If genelrow("KASAKOD") = "" Then
                            genelrow("HATA") = "1"
                            konrtoledilendata.Rows(sayi)("HATA") = "1"
                            Hatakaydet(False, jgkasafisform.KasafisHatayeri.KASA, "<1>" & Trim(genelrow("CardRefCode").ToString) & "<1>" & Trim(genelrow("CardRefCode").ToString) & " J-guar Kasa kodu Eşleştirmesi Bulunamadı")
                        End If
                    End If


                Next
            Next


        Catch
            XtraMessageBox.Show("Hata Kontrol" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Marks the HATA, UNVAN and KASAKOD edits as unchanged rows; a cancel exits before
        ' reaching this line.
        konrtoledilendata.AcceptChanges()
    End Sub

    ''' <summary>
    ''' After confirmation, deletes the selected slip rows through GridView1, which removes them
    ''' from the bound konrtoledilendata. The lines in kasafissatirdata stay as they are.
    ''' </summary>
    Private Sub BarLargeButtonItem6_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If

    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuac()
    End Sub

    ''' <summary>
    ''' Collects the message part of each entry in the four error lists by splitting on &lt;1&gt;
    ''' and taking index 2. "&lt;1&gt;120&lt;1&gt;120 Kodlu Cari Bulunamadı" yields the text after
    ''' the second marker, and "&lt;1&gt;&lt;1&gt;text" from a failed query yields text. An entry
    ''' with fewer than two markers makes the index throw. The joined text only decides whether
    ''' jgkasafishatalariform opens or "Hata Bulunamadı" is shown.
    ''' </summary>
    Public Sub hataformuac()

        If kasafisxmlyolu = "" Then
            XtraMessageBox.Show("Kasa Fişleri Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim hatastr As String = ""
        Dim SAY As Integer
        For SAY = 0 To KASAFISCARIHATALIST.Count - 1
            hatastr = hatastr + Split(KASAFISCARIHATALIST(SAY), "<1>")(2) + vbNewLine
        Next

        For SAY = 0 To KASAFISISYERIHATALIST.Count - 1
            hatastr = hatastr + Split(KASAFISISYERIHATALIST(SAY), "<1>")(2) + vbNewLine
        Next

        For SAY = 0 To KASAFISSATELHATALIST.Count - 1
            hatastr = hatastr + Split(KASAFISSATELHATALIST(SAY), "<1>")(2) + vbNewLine
        Next

        For SAY = 0 To KASAFISKASAHATALIST.Count - 1
            hatastr = hatastr + Split(KASAFISKASAHATALIST(SAY), "<1>")(2) + vbNewLine
        Next

        If hatastr = "" Then
            XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If
        jgkasafishatalariform.ShowDialog()
        jgkasafishatalariform.Dispose()
    End Sub

    Private Sub carimenucarihatalari_ItemClick(sender As Object, e As ItemClickEventArgs) Handles carimenucarihatalari.ItemClick
        hataformuac()
    End Sub

    ''' <summary>
    ''' Writes "1" to SEC on the focused row only. SEC returns to "0" only when kasafisyukle
    ''' rebuilds the slips.
    ''' </summary>
    Private Sub carimenusec_ItemClick(sender As Object, e As ItemClickEventArgs) Handles carimenusec.ItemClick
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
    End Sub
End Class
