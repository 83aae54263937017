' Reads a cash-collection XML file into receipt tables, checks each receipt against the accounting
' database, and shows the results in two grids. Choosing a file saves its folder for next time and
' starts the work through the progress form. The callback string then picks the step:
' carifisxmloku parses the XML into carifisdata (receipt headers) and carifissatirdata (one line
' row per receipt, sharing its ID). Next, carifisyukle builds JALVIRO.CARIFIS from the headers,
' and carifisaramayukle filters it into konrtoledilendata, runs hatakontrol and binds the grid.
' Selecting a header row refills the line grid by REF, and the flag yuklemeiptal, set by the
' "iptal" callback, is polled by the long-running steps.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports System.Xml
Imports System.IO


Partial Public Class jalvirocarihesapfisform
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick
        Dim okeysonkyol As String = ""
        Try
            ' The last used folder is kept as plain text in the system ANSI encoding. If the file
            ' is missing or unreadable, the empty Catch leaves the dialog's previous start folder
            ' in place.
            okeysonkyol = File.ReadAllText(Application.StartupPath & "\liste\jalvirocarifisreadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = okeysonkyol
        Catch
        End Try

        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        If File1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            carifisxmlyolu = File1.FileName
        Else
            Exit Sub
        End If
        If carifisxmlyolu = "" Then Exit Sub

        Try
            ' Only the folder is stored, not the file name, so the next dialog opens in the same
            ' place.
            File.WriteAllText(Application.StartupPath & "\liste\jalvirocarifisreadpath.xml", Path.GetDirectoryName(carifisxmlyolu), System.Text.Encoding.Default)
        Catch
        End Try

        ' Reset here so that a cancel from an earlier run does not abort the new read at its first
        ' check.
        yuklemeiptal = False

        ' The handler below maps this same string to carifisxmloku.
        progresformu.yer = "jalvirocarifisokubasla"
        progresAc()

    End Sub
    Sub progresAc()
        ' Only one progress form may be open at a time. If one is already showing, this call does
        ' nothing and the requested step does not start.
        If Not (Application.OpenForms.OfType(Of progresformu).Any) Then
            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()
            ' Disposing the default-instance form makes the next reference to progresformu create
            ' a fresh one.
            progresformu.Dispose()
        End If
    End Sub
    Sub progresTex(ByRef tex As String)
        progresformu.Progrestex.Text = tex
    End Sub
    Sub progresMax(ByRef Deger As Integer)
        progresformu.ProgressBarControl1.Properties.Maximum = Deger
    End Sub
    Sub progresValue(ByRef deger As Integer)
        progresformu.ProgressBarControl1.Position = deger
    End Sub
    Sub progresKapat()
        progresformu.yer = ""
        ' Clears the label and bar before closing so the next run does not show stale progress.
        Dim tata As String : tata = "" : progresTex(tata)
        Dim degr As Integer : degr = 0 : progresValue(degr)
        progresformu.Close()
    End Sub
    ''' <summary>
    ''' Dispatches by string. Each value names one step, and "iptal" only raises the cancel flag,
    ''' which the loops poll between rows.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)

        If value = "jalvirocarifisokubasla" Then carifisxmloku()
        If value = "jalvirocarifisyukle" Then carifisyukle()
        If value = "jalviroxmlyap" Then logoxmlkaydet()
        If value = "iptal" Then yuklemeiptal = True

    End Sub
    Sub carifisxmloku()
        'Datatable satır tablo temizleme ve xml okutma
        carifisdata.Columns.Clear()
        carifisdata.Columns.Add("ID")
        carifisdata.Columns.Add("TIP")
        carifisdata.Columns.Add("FISNO")
        carifisdata.Columns.Add("HATA")

        carifissatirdata.Columns.Clear()
        carifissatirdata.Columns.Add("ID")
        carifissatirdata.Columns.Add("TIP")
        carifissatirdata.Columns.Add("UNVAN")
        carifissatirdata.Columns.Add("BNKHSPKOD")
        carifissatirdata.Columns.Add("HATA")

        carifisdata.Rows.Clear()
        carifissatirdata.Rows.Clear()
        GridControl1.DataSource = Nothing
        GridControl2.DataSource = Nothing

        'Fiş no buluyor
        Try
            ' The last used receipt number is kept in a text file. If it is missing or not a
            ' number, the counter starts at 0 and the first receipt gets number 1.
            ntfisnobul = CLng(File.ReadAllText(Application.StartupPath & "\jalvirocarifisno", System.Text.Encoding.Default))
        Catch
            ntfisnobul = 0
        End Try

        Dim ntdtr As DataRow
        Dim ntdtr2 As DataRow

        Dim maxsayac As Integer = 0
        Dim tiksayac As Integer = 0

        ' With an empty filter string, DataTable.Select returns every row, so a freshly read file
        ' is listed unfiltered.
        degiskenler.jalvirocarifisbulquery = ""
        'Progres Bar Ayarları
        Dim tex As String : tex = "Okunuyor..." : progresTex(tex)
        ' A placeholder maximum until the document is loaded and its child count is known.
        Dim deger As Integer : deger = 2 : progresMax(deger)
        Application.DoEvents()
        Try
            Dim nott As XmlDocument
            Dim oNodeList As XmlNodeList
            Dim oNode As XmlElement
            nott = New XmlDocument
            nott.Load(carifisxmlyolu)

            'progres bar değeri xmldeki eleman sayısında göre ayarlanıyor
            deger = nott.DocumentElement.ChildNodes.Count : progresMax(deger)


            ' Only the first child's name decides the file type. An empty root makes Item(0)
            ' Nothing and ends in the read-error message below. Any other type loads no receipts,
            ' so carifisaramayukle later reports "Hiç Kayıt Bulunamadı".
            If nott.DocumentElement.ChildNodes.Item(0).Name = "NAKITTAHSILAT" Then
                kasanakitbuton.Enabled = True
                Application.DoEvents()
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                ' The double slashes match NAKITTAHSILAT elements at any depth under any
                ' NAKITTAHSILATLAR element, not only direct children.
                oNodeList = nott.SelectNodes("//NAKITTAHSILATLAR//NAKITTAHSILAT")
                For Each oNode In oNodeList
                    maxsayac = maxsayac + 1
                    deger = maxsayac : progresValue(deger)

                    ' Each receipt gets one header row and one line row with the same ID.
                    ' hatakontrol and satiryukle rely on this ID to join them.
                    ntdtr = carifisdata.NewRow
                    ntdtr("ID") = maxsayac
                    carifisdata.Rows.Add(ntdtr)

                    ntdtr2 = carifissatirdata.NewRow
                    ntdtr2("ID") = maxsayac
                    carifissatirdata.Rows.Add(ntdtr2)

                    ntfisnobul += 1
                    For Each oNodechild As XmlNode In oNode.ChildNodes
                        ' A column is created the first time an element name appears. A receipt
                        ' lacking an element that others have keeps DBNull in that column.
                        If carifisdata.Columns.Contains(oNodechild.Name) = False Then
                            carifisdata.Columns.Add(oNodechild.Name)
                        End If

                        carifisdata.Rows(carifisdata.Rows.Count - 1)("TIP") = "01"
                        ' The counter grows by one per receipt and is padded to 12 digits. A
                        ' stored value of 41 gives "SOLRETOR000000000042" for the first receipt.
                        carifisdata.Rows(carifisdata.Rows.Count - 1)("FISNO") = "SOLRETOR" & Format(ntfisnobul, "000000000000")
                        ' Every child element's text is copied into both the header row and the
                        ' line row, so both tables hold the same fields.
                        carifisdata.Rows(carifisdata.Rows.Count - 1)(oNodechild.Name) = oNodechild.InnerText

                        If carifissatirdata.Columns.Contains(oNodechild.Name) = False Then
                            carifissatirdata.Columns.Add(oNodechild.Name)
                        End If

                        carifissatirdata.Rows(carifissatirdata.Rows.Count - 1)("TIP") = "01"
                        carifissatirdata.Rows(carifissatirdata.Rows.Count - 1)(oNodechild.Name) = oNodechild.InnerText
                    Next
                Next
            Else

                kasanakitbuton.Enabled = False
            End If

            Try
                ' The empty Catch does not hide load errors, because carifisyukle reports them
                ' through its own handler.
                carifisyukle()
            Catch
            End Try
        Catch
            carifisxmlyolu = ""
            GridControl1.DataSource = Nothing
            progresKapat()
            DevExpress.XtraEditors.XtraMessageBox.Show("Xml Okuma Hatası." & vbNewLine & Err.Description, "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Scans bankalist linearly and returns the lkod of the first row whose jkod matches. It
    ''' returns "" when there is no match or after showing a lookup error.
    ''' </summary>
    Function bankakodubul(ByVal jkodu As String) As String
        Dim banknamke As String = ""
        Try
            Dim i As Integer
            For i = 0 To bankalist.Rows.Count - 1
                If bankalist.Rows(i)("jkod") = jkodu Then
                    banknamke = bankalist.Rows(i)("lkod")
                    Return banknamke
                End If
            Next
        Catch
            DevExpress.XtraEditors.XtraMessageBox.Show("Banka Kodu Hatası" & vbNewLine & Err.Description, "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
        Return ""
    End Function
    Sub carifisyukle()
        'Dosya seçilmemişse
        If carifisxmlyolu = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Cari Fis Dosyası Seçiniz..." & vbNewLine & Err.Description, "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim tex As String : tex = "Yükleniyor..." : progresTex(tex)
        Try
            ' ayaryukle runs before the tables are rebuilt, on every load and every search.
            ayaryukle()

            ' JALVIRO.CARIFIS is rebuilt from carifisdata each time. Rows deleted from the grid
            ' come back, and all SEC marks return to "0", after a new search.
            JALVIRO.CARIFIS.Clear()
            JALVIRO.CARIFIS.Rows.Clear()
            GridControl1.DataSource = Nothing

            JALVIRO.CARIFISSATIR.Clear()
            JALVIRO.CARIFISSATIR.Rows.Clear()
            GridControl2.DataSource = Nothing

            Dim ntdtr As DataRow
            Dim maxsayac As Integer = 0
            Dim silinecekveriler() As DataRow = Nothing
            ' An empty filter returns a snapshot array of all header rows, so the count and the
            ' loop use the same fixed set.
            silinecekveriler = carifisdata.Select("")
            Dim deger As Integer = silinecekveriler.Count : progresMax(deger)

            For Each dtr As DataRow In silinecekveriler

                Application.DoEvents()
                maxsayac = maxsayac + 1
                deger = maxsayac : progresValue(deger)
                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                Application.DoEvents()

                ntdtr = JALVIRO.CARIFIS.NewRow
                ntdtr("ID") = dtr("ID").ToString
                ntdtr("SEC") = "0"
                ntdtr("HATA") = ""
                ' REF keeps the original receipt ID. satiryukle and hatakontrol use it to find the
                ' matching line row in carifissatirdata.
                ntdtr("REF") = dtr("ID").ToString
                ntdtr("TIP") = dtr("TIP").ToString
                ntdtr("FISNO") = dtr("FISNO").ToString
                ' TARIH, TUTAR and ACIKLAMA exist only if some receipt carried those elements. If
                ' one is missing, the column lookup throws and the load ends in "Xml Yükleme
                ' Hatası".
                ntdtr("TARIH") = dtr("TARIH").ToString

                ' A type "01" cash collection is booked as credit: ALACAK takes TUTAR and BORC is
                ' "0". Any other type leaves both columns unset.
                If dtr("TIP").ToString = "01" Then
                    ntdtr("BORC") = "0"
                    ntdtr("ALACAK") = dtr("TUTAR").ToString
                End If

                ntdtr("GENACK") = dtr("ACIKLAMA").ToString
                ntdtr("ISYERI") = ""

                JALVIRO.CARIFIS.Rows.Add(ntdtr)
            Next
            Try
                carifisaramayukle(jalvirocarifisbulquery)
            Catch
            End Try
        Catch
            carifisxmlyolu = ""
            progresKapat()
            DevExpress.XtraEditors.XtraMessageBox.Show("Xml Yükleme Hatası." & vbNewLine & Err.Description, "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' This is the end point of both the initial load and the search. It filters, validates and
    ''' binds the grid, then closes the progress form and opens the error summary.
    ''' </summary>
    Sub carifisaramayukle(ByVal query As String)

        konrtoledilendata.Columns.Clear()
        konrtoledilendata.Clear()

        Try

            ' CopyToDataTable throws when the filter matches no rows, which lands in the Catch
            ' below as "Hiç Kayıt Bulunamadı". The grid then works on this copy, so deleting rows
            ' or setting SEC does not reach JALVIRO.CARIFIS.
            konrtoledilendata = JALVIRO.CARIFIS.Select(query).CopyToDataTable()
            Try
                'Hatalı ürün kontrol fonksiyonunu çalıştırıyor.
                hatakontrol()
            Catch
            End Try

            'grid kısmına data gönderiliyor.
            GridControl1.DataSource = konrtoledilendata
            ' Both refresh calls follow the rebinding so the view redraws with the replaced table.
            GridControl1.Refresh()
            GridControl1.RefreshDataSource()

            progresKapat()
            'Hata sonuçları ekranını açıyor
            hataformuac()

        Catch
            progresKapat()
            DevExpress.XtraEditors.XtraMessageBox.Show("Hiç Kayıt Bulunamadı...", "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As RowClickEventArgs) Handles GridView1.RowClick
        satiryukle()
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        satiryukle()
    End Sub
    ''' <summary>
    ''' This refills the line grid for the focused header row. Because each receipt has one line
    ''' row, the result is normally a single row.
    ''' </summary>
    Sub satiryukle()

        JALVIRO.CARIFISSATIR.Clear()
        JALVIRO.CARIFISSATIR.Rows.Clear()
        Dim satirdtr As DataRow

        ' The ID columns are text columns, so the REF value is quoted. For example, REF 5 gives
        ' the filter ID='5'.
        Dim satirfiltre As DataRow() = carifissatirdata.Select("ID='" & GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF") & "'")

        For Each dtr In satirfiltre
            satirdtr = JALVIRO.CARIFISSATIR.NewRow
            satirdtr("ID") = dtr("ID").ToString
            satirdtr("HATA") = dtr("HATA").ToString
            satirdtr("REF") = dtr("ID").ToString
            ' CARIKODU, TUTAR, MAKBUZNO and STKODU must exist as columns in carifissatirdata. A
            ' missing one throws here, and this method has no handler of its own.
            satirdtr("CRKOD") = dtr("CARIKODU").ToString
            satirdtr("UNVAN") = ""
            satirdtr("FISBNKHSPKOD") = ""
            satirdtr("BNKHSPKOD") = ""
            If dtr("TIP").ToString = "01" Then
                satirdtr("BORC") = "0"
                satirdtr("ALACAK") = dtr("TUTAR").ToString
            End If
            satirdtr("TUTAR") = dtr("TUTAR").ToString
            satirdtr("MAKBUZNO") = dtr("MAKBUZNO").ToString
            satirdtr("SATEL") = dtr("STKODU").ToString

            JALVIRO.CARIFISSATIR.Rows.Add(satirdtr)
        Next

        GridControl2.DataSource = JALVIRO.CARIFISSATIR
    End Sub

    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub
    ''' <summary>
    ''' Requires a loaded file and at least one listed row. The query is cleared before the search
    ''' dialog so the dialog can set a new one.
    ''' </summary>
    Public Sub arabul()

        If carifisxmlyolu = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If

        If GridView1.RowCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If

        jalvirocarifisbulquery = ""
        jalvirocarifisbulform.ShowDialog()
        ' The dialog reports success through jalvirocarifisaramatamam. If it is false, the current
        ' list stays unchanged.
        If jalvirocarifisaramatamam = False Then Exit Sub
        yuklemeiptal = False
        ' The reload goes through carifisyukle, which rebuilds CARIFIS and applies the new query
        ' in carifisaramayukle.
        progresformu.yer = "jalvirocarifisyukle"
        progresAc()

    End Sub

    Sub hatakontrol()
        Hatakaydet(True, CarifisHatayeri.CARIHATA, "")
        Dim tex As String : tex = "Kontrol Ediliyor..." : progresTex(tex)
        ' Progress runs from 0 to Count - 1 against a maximum of Count, so the bar stops one step
        ' short of full.
        Dim deger As Integer : deger = konrtoledilendata.Rows.Count : progresMax(deger)
        'Hataların kolonlarını temizliyor
        For i As Integer = 0 To konrtoledilendata.Rows.Count - 1

            Application.DoEvents()

            deger = i : progresValue(deger)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' Finds the line row or rows for this header by REF, and clears HATA on both before
            ' the checks run again.
            Dim satirfiltre As DataRow() = carifissatirdata.Select("ID='" & konrtoledilendata.Rows(i)("REF") & "'")
            For Each dtr In satirfiltre
                dtr("HATA") = ""
                konrtoledilendata.Rows(i)("HATA") = ""
                'Cari Kontrol Ediliyor
                Try
                    cmd.Connection = con
                    ' Account codes are looked up in the company-prefixed CLCARD table, excluding
                    ' card type 22. Single quotes are doubled so the code stays one SQL string
                    ' literal.
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE='" & dtr("CARIKODU").ToString.Replace("'", "''") & "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then
                        ' When the code is found, the account title is saved into carifissatirdata
                        ' only. satiryukle still shows UNVAN as empty.
                        dtr("UNVAN") = rs("DEFINITION_").ToString
                    Else
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        dtr("HATA") = "1"
                        ' Messages use the format "<1>key<1>text". Splitting "<1>C01<1>C01 Kodlu
                        ' Cari Bulunamadı" on "<1>" gives "", "C01" and the text, and hataformuac
                        ' reads part (2).
                        Hatakaydet(False, CarifisHatayeri.CARIHATA, "<1>" & dtr("CARIKODU").ToString & "<1>" & dtr("CARIKODU").ToString & " Kodlu Cari Bulunamadı")
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(i)("HATA") = "1"
                    dtr("HATA") = "1"
                    ' The error form "<1><1>" plus a description splits into "", "" and the
                    ' description, so the same part (2) holds the message.
                    Hatakaydet(False, CarifisHatayeri.CARIHATA, "<1><1>" & Err.Description)
                    rs.Close()
                End Try

                ' The workplace check runs only when fisisyeriflag is "1". It looks up the
                ' header's ISYERI number in L_CAPIDIV for the current firm.
                If fisisyeriflag = "1" Then
                    Try
                        cmd.Connection = con
                        cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" & Rstfirma & "' AND NR='" & konrtoledilendata.Rows(i)("ISYERI").ToString.Replace("'", "''") & "'"

                        rs = cmd.ExecuteReader
                        rs.Read()
                        If Not rs.HasRows Then
                            konrtoledilendata.Rows(i)("HATA") = "1"
                            dtr("HATA") = "1"
                            Hatakaydet(False, CarifisHatayeri.ISYERI, "<1>" & konrtoledilendata.Rows(i)("ISYERI") & "<1>" & konrtoledilendata.Rows(i)("ISYERI") & " Nolu İşyeri Bulunamadı")
                        End If
                        rs.Close()
                    Catch
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        dtr("HATA") = "1"
                        Hatakaydet(False, CarifisHatayeri.ISYERI, "<1><1>" & Err.Description)
                        rs.Close()
                    End Try
                End If

                ' The salesperson check runs only when the line has an STKODU value.
                If dtr("STKODU") <> "" Then
                    Try
                        cmd.Connection = con
                        cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE='" & dtr("STKODU").ToString.Replace("'", "''") & "'"
                        rs = cmd.ExecuteReader
                        rs.Read()
                        If Not rs.HasRows Then
                            dtr("HATA") = "1"
                            konrtoledilendata.Rows(i)("HATA") = "1"
                            Hatakaydet(False, CarifisHatayeri.SATEL, "<1>" & dtr("STKODU") & "<1>" & dtr("STKODU") & " Kodlu Satış Elemanı Bulunamadı")
                        End If
                        rs.Close()
                    Catch
                        dtr("HATA") = "1"
                        konrtoledilendata.Rows(i)("HATA") = "1"
                        Hatakaydet(False, CarifisHatayeri.SATEL, "<1><1>" & Err.Description)
                        rs.Close()
                    End Try
                End If
            Next
        Next
        ' Commits the HATA and UNVAN edits, so the checked rows carry Unchanged state afterward.
        konrtoledilendata.AcceptChanges()
    End Sub


    Private Sub BarLargeButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error) : Exit Sub
        End If
        If DevExpress.XtraEditors.XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Deletes only from the bound copy, konrtoledilendata. The receipts remain in
            ' carifisdata and JALVIRO.CARIFIS.
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If
    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuac()
    End Sub
    ''' <summary>
    ''' Builds one text from the message part of every entry in the four error lists. If that text
    ''' is empty, it shows "Hata Bulunamadı" instead of the error form.
    ''' </summary>
    Sub hataformuac()

        If carifisxmlyolu = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Cari Hesap Fişleri Xml Dosyası Okutulmadı.", "Dikkat", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim jalvirocarifishatalari As String = ""

        For i As Integer = 0 To jalviroCARIFISCARIHATALIST.Count - 1
            ' Part (2) after splitting on "<1>" is the readable message. An entry with fewer than
            ' two separators would throw here.
            jalvirocarifishatalari = jalvirocarifishatalari & Split(jalviroCARIFISCARIHATALIST(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To jalviroCARIFISISYERIHATALIST.Count - 1
            jalvirocarifishatalari = jalvirocarifishatalari & Split(jalviroCARIFISISYERIHATALIST(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To jalviroCARIFISSATELHATALIST.Count - 1
            jalvirocarifishatalari = jalvirocarifishatalari & Split(jalviroCARIFISSATELHATALIST(i), "<1>")(2) & vbNewLine
        Next

        For i As Integer = 0 To jalviroCARIFISBANKAHATALIST.Count - 1
            jalvirocarifishatalari = jalvirocarifishatalari & Split(jalviroCARIFISBANKAHATALIST(i), "<1>")(2) & vbNewLine
        Next

        If jalvirocarifishatalari = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Hata Bulunamadı", "Tamam", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.None)
        Else
            jalvirocarifishatalariform.ShowDialog()
            jalvirocarifishatalariform.Dispose()
        End If

    End Sub

    Private Sub carimenucarihatalari_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenucarihatalari.ItemClick
        hataformuac()
    End Sub

    Private Sub carimenusec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenusec.ItemClick
        ' SEC is the selection flag on the grid's copy; "1" marks a row as chosen.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
    End Sub

    Private Sub carimenutumsec_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumsec.ItemClick
        ' Walks the row handles the view currently lists. Rows hidden by a grid filter keep their
        ' existing SEC value.
        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub carimanuseckaldir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimanuseckaldir.ItemClick
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
    End Sub

    Private Sub carimenutumseckaldir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenutumseckaldir.ItemClick
        ' Same walk as the select-all handler, resetting SEC to "0" on the listed rows only.
        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "0")
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub carimenuyazdir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenuyazdir.ItemClick
        ' Previews the grid as currently shown, including its filtering and sorting.
        GridView1.ShowPrintPreview()
    End Sub

End Class
