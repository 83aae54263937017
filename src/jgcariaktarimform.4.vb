' Imports account cards from an XML exchange file, checks each one against the company's SQL
' Server tables, and shows the result in a grid that can be exported, pruned or searched. A menu
' click sets progresformu.yer and calls progresAc, which opens the modal progress form. The form's
' progresgeridonus event comes back to progresgeidonusu_ProgressGeridonus, which runs carixmloku,
' then cariyukle, then cariaramayukle, then hatakontrol. These steps pass data through the shared
' tables caridata, muhhesapdata, FATURA.CARI and konrtoledilendata. All work runs on the UI
' thread, so Application.DoEvents lets the progress form deliver a cancel, which sets yuklemeiptal
' for the loops to check.
Imports DevExpress.Utils.Menu
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports System.Xml
Partial Public Class jgcariaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Exports the visible grid rows in the format picked by tip: "1" xlsx, "2" pdf, "3" txt, "4"
    ''' html, "5" rtf; any other value does nothing. Each branch shows the save dialog and returns
    ''' without writing if the user cancels.
    ''' </summary>
    Sub listekaydet(tip)
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Clears the file name so the dialog does not suggest the previous export's name.
        SaveFileDialog1.FileName = ""
        If tip = "1" Then

            SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Exel Olarak Kaydet"
            Dim ok = SaveFileDialog1.ShowDialog()
            If ok = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            GridView1.OptionsPrint.AutoWidth = False 'kolon ayarını kapattım 
            GridView1.ExportToXlsx(SaveFileDialog1.FileName)

        End If
        If tip = "2" Then

            SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Pdf Olarak Kaydet"
            Dim ok = SaveFileDialog1.ShowDialog()
            If ok = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            GridView1.OptionsPrint.AutoWidth = False 'kolon ayarını kapattım 
            GridView1.ExportToPdf(SaveFileDialog1.FileName)

        End If
        If tip = "3" Then

            SaveFileDialog1.Filter = "(*.txt)|*.txt"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Text Olarak Kaydet"
            Dim ok = SaveFileDialog1.ShowDialog()
            If ok = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            GridView1.OptionsPrint.AutoWidth = False 'kolon ayarını kapattım 

            GridView1.ExportToText(SaveFileDialog1.FileName)

        End If
        If tip = "4" Then

            SaveFileDialog1.Filter = "(*.html)|*.html"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Html Olarak Kaydet"
            Dim ok = SaveFileDialog1.ShowDialog()
            If ok = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            GridView1.OptionsPrint.AutoWidth = False 'kolon ayarını kapattım 

            ' Embeds images in the HTML file itself, so the export is a single file rather than a
            ' page that refers to separate image files.
            Dim fr As New DevExpress.XtraPrinting.HtmlExportOptions
            fr.EmbedImagesInHTML = True
            GridView1.ExportToHtml(SaveFileDialog1.FileName, fr)

        End If
        If tip = "5" Then

            SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Rtf Olarak Kaydet"
            Dim ok = SaveFileDialog1.ShowDialog()
            If ok = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            GridView1.OptionsPrint.AutoWidth = False 'kolon ayarını kapattım 
            GridView1.ExportToRtf(SaveFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Writes the editor's value into the focused row while the user is still typing, so the bound
    ''' row holds the new value without the user leaving the cell.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        GridView1.SetFocusedRowCellValue(GridView1.FocusedColumn, e.Value)
    End Sub

    Private Sub GridView1_PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs) Handles GridView1.PopupMenuShowing
        ' Shows the context menu only when the right-click lands on a row; e.Point is relative to
        ' the grid, so it is converted to screen coordinates.
        If e.HitInfo.InRow Then

            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Point))
        End If
    End Sub

    ''' <summary>
    ''' Numbers the row indicator from 1 instead of the zero-based row handle and widens the
    ''' indicator column to fit the number; negative handles such as group rows keep their default
    ''' text.
    ''' </summary>
    Private Sub GridView1_CustomDrawRowIndicator(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim view As GridView = TryCast(sender, GridView)
        e.Info.ImageIndex = -1

        If e.Info.IsRowIndicator AndAlso e.RowHandle > -1 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString
            Dim sz As SizeF = e.Graphics.MeasureString(e.Info.DisplayText, e.Appearance.Font)
            ' Adds 16 pixels of padding to the measured text, e.g. a number measuring 20 pixels
            ' needs 36. The resize is posted with BeginInvoke so it runs after painting rather
            ' than during the draw event.
            Dim width As Integer = Convert.ToInt32(sz.Width) + 16
            Me.BeginInvoke(New MethodInvoker(Function() CheckAndApplyIfNeeded(width)))
        End If
    End Sub
    ''' <summary>
    ''' Only ever grows the indicator width, so scrolling back to short numbers does not shrink it;
    ''' the Boolean result exists only so the method fits the lambda passed to BeginInvoke.
    ''' </summary>
    Private Function CheckAndApplyIfNeeded(ByVal requiredWidth As Integer) As Boolean
        GridView1.IndicatorWidth = If(GridView1.IndicatorWidth < requiredWidth, requiredWidth, GridView1.IndicatorWidth)
        Return True
    End Function

    Private Sub GridView1_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles GridView1.RowCellStyle
        ' Paints a row red when its HATA column is not empty; hatakontrol sets it to "1" when the
        ' accounting account check fails or when either query throws.
        If GridView1.GetRowCellValue(e.RowHandle, "HATA") <> "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    Private Sub yenilebuton_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles yenilebuton.ItemClick
        ' Rebuilds the list from the already parsed caridata without rereading the file, so a file
        ' must have been read first.
        If carixmlyolu = "" Then
            XtraMessageBox.Show("Cari Xml Dosyası Okutulmadı." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "cariyukle"
        progresAc()

    End Sub

    ''' <summary>
    ''' Does the same as yenilebuton: it rebuilds the list from caridata and does not reread the
    ''' XML.
    ''' </summary>
    Private Sub carimenuyenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles carimenuyenile.ItemClick
        If carixmlyolu = "" Then
            XtraMessageBox.Show("Cari Xml Dosyası Okutulmadı." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "cariyukle"
        progresAc()


    End Sub

    Private Sub xmlac_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlac.ItemClick
        Dim path As String = ""
        Try
            ' Starts the dialog in the folder remembered from the last import; if the file is
            ' missing or unreadable, the error is ignored and the dialog opens at its default
            ' location.
            path = System.IO.File.ReadAllText(Application.StartupPath + "\liste\carireadpath.xml", System.Text.Encoding.Default)
            File1.InitialDirectory = path
        Catch

        End Try

        File1.DefaultExt = "xml"
        File1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        If File1.ShowDialog = Windows.Forms.DialogResult.OK Then
            carixmlyolu = File1.FileName
        Else
            Exit Sub
        End If
        ' The folder is saved only after a file is chosen. WriteAllText does not create the liste
        ' folder; without it the folder is not remembered.
        Try
            System.IO.File.WriteAllText(Application.StartupPath + "\liste\carireadpath.xml", System.IO.Path.GetDirectoryName(carixmlyolu), System.Text.Encoding.Default)
        Catch
        End Try
        ' A new file always goes through the full parse ("cariokubasla"), while the refresh
        ' buttons skip straight to "cariyukle".
        yuklemeiptal = False
        progresformu.yer = "cariokubasla"
        progresAc()

    End Sub


    Sub progresAc()
        ' Does nothing if a progress form is already open. ShowDialog blocks until progresKapat
        ' closes the form, and the form is then disposed.
        If Not Application.OpenForms.OfType(Of progresformu).Any Then

            AddHandler progresformu.progresgeridonus, AddressOf progresgeidonusu_ProgressGeridonus
            progresformu.ShowDialog()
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

    ''' <summary>
    ''' Resets the progress form's mode, text and bar before closing it, so the next run starts
    ''' clean.
    ''' </summary>
    Sub progresKapat()
        progresformu.yer = ""
        progresTex("")
        progresValue(0)
        progresformu.Close()

    End Sub
    ''' <summary>
    ''' Runs the step named by the string the progress form sends back; "iptal" only sets the cancel
    ''' flag, which the running loops check between rows.
    ''' </summary>
    Private Sub progresgeidonusu_ProgressGeridonus(ByVal value As String)
        If value = "cariokubasla" Then
            carixmloku()
        End If
        If value = "cariyukle" Then
            cariyukle()
        End If
        If value = "xmlyap" Then
            logoxmlkaydet()
        End If
        If value = "iptal" Then
            yuklemeiptal = True
        End If


    End Sub
    ''' <summary>
    ''' Parses the XML into two tables. caridata gets one row per FIBOARPCardExchange element, and
    ''' muhhesapdata gets one row per posting code definition. The code then calls cariyukle. The
    ''' progress bar has two stages, one per table.
    ''' </summary>
    Sub carixmloku()

        caridata.Columns.Clear()
        caridata.Columns.Add("ID")
        caridata.Columns.Add("XML")
        ' These two columns are created up front, so they exist even when no element in the file
        ' carries those attributes; every other column exists only if some element supplies it.
        caridata.Columns.Add("IDTCNovalue")
        caridata.Columns.Add("ProfileIdvalue")

        muhhesapdata.Columns.Clear()
        muhhesapdata.Columns.Add("ID")

        caridata.Rows.Clear()
        muhhesapdata.Rows.Clear()
        GridControl1.DataSource = Nothing
        Dim row As DataRow
        Dim ik = 0
        Dim im = 0
        caribulquery = ""
        progresTex("Okunuyor...")
        progresMax(2)
        Application.DoEvents()

        Try
            Dim doc As New XmlDocument()
            doc.Load(carixmlyolu)

            For Each ustnode As XmlElement In doc.SelectNodes("//FIBOARPCardExchange")
                ik = ik + 1
                row = caridata.NewRow
                row.Item("ID") = ik
                row.Item("XML") = "0"
                caridata.Rows.Add(row)
                For jj As Integer = 0 To ustnode.ChildNodes.Count - 1
                    If ustnode.ChildNodes.Item(jj).NodeType = XmlNodeType.Element Then

                        ' Each attribute of a direct child element becomes a column named element
                        ' name plus attribute name. For example, a child <Code value="X"/> fills
                        ' column "Codevalue" with "X". Columns are added the first time a name is
                        ' seen, and rows from earlier cards leave that column empty.
                        For Each attrib As XmlAttribute In ustnode.ChildNodes.Item(jj).Attributes
                            If Not caridata.Columns.Contains(ustnode.ChildNodes.Item(jj).Name & attrib.Name) Then caridata.Columns.Add(ustnode.ChildNodes.Item(jj).Name & attrib.Name)
                            caridata.Rows.Item(caridata.Rows.Count - 1).Item(ustnode.ChildNodes.Item(jj).Name & attrib.Name) = attrib.Value
                        Next
                    End If
                Next

            Next
            Application.DoEvents()
            progresValue(1)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' Collects the posting code definitions under every card. They are linked back to
            ' their card later only through the CardRefvalue column, not through their position in
            ' the file.
            For Each ustnode As XmlElement In doc.SelectNodes("//FIBOARPCardExchange//glPosting1//MMBOPostingCodeDefinition")
                im = im + 1
                row = muhhesapdata.NewRow
                row.Item("ID") = im
                muhhesapdata.Rows.Add(row)
                For jj As Integer = 0 To ustnode.ChildNodes.Count - 1
                    If ustnode.ChildNodes.Item(jj).NodeType = XmlNodeType.Element Then

                        For Each attrib As XmlAttribute In ustnode.ChildNodes.Item(jj).Attributes
                            If Not muhhesapdata.Columns.Contains(ustnode.ChildNodes.Item(jj).Name & attrib.Name) Then muhhesapdata.Columns.Add(ustnode.ChildNodes.Item(jj).Name & attrib.Name)
                            muhhesapdata.Rows.Item(muhhesapdata.Rows.Count - 1).Item(ustnode.ChildNodes.Item(jj).Name & attrib.Name) = attrib.Value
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

            Try
                cariyukle()
            Catch

            End Try
        Catch
            progresKapat()

            carixmlyolu = ""
            GridControl1.DataSource = Nothing
            XtraMessageBox.Show("Xml Okuma Hatası." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Maps the parsed cards into FATURA.CARI, one row each, skipping cards whose account type is
    ''' 4. If a column the mapping reads, such as Codevalue, was never created because no card had
    ''' that attribute, the exception lands in the outer Catch as a load error.
    ''' </summary>
    Sub cariyukle()

        If carixmlyolu = "" Then
            progresKapat()
            XtraMessageBox.Show("Cari Dosyası Seçiniz..." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        progresTex("Yükleniyor...")
        Try
            FATURA.CARI.Clear()
            FATURA.CARI.Rows.Clear()
            Dim row As DataRow
            Dim ik = 0

            Dim secilen() As DataRow = caridata.Select("Account_Typevalue <> 4")

            ' The bar runs from 0 to the count minus 1, while ik counts up from 1 as each card is
            ' handled.
            progresMax(secilen.Count - 1)

            For Each satir As DataRow In secilen

                Application.DoEvents()
                ik = ik + 1
                progresValue(ik)

                If yuklemeiptal = True Then
                    progresKapat()
                    Exit Sub
                End If
                Application.DoEvents()
                row = FATURA.CARI.NewRow
                row.Item("ID") = satir.Item("ID").ToString
                row.Item("SEC") = "0"
                row.Item("VAR") = "0"
                row.Item("HATA") = ""
                row.Item("REF") = satir.Item("Internal_Referencevalue").ToString
                row.Item("TIP") = satir.Item("Account_Typevalue").ToString
                row.Item("KODU") = satir.Item("Codevalue").ToString
                row.Item("UNVAN") = satir.Item("Titlevalue").ToString
                row.Item("OZELKOD") = satir.Item("Auxil_Codevalue").ToString
                row.Item("ADRES1") = satir.Item("Address1value").ToString
                row.Item("ADRES2") = satir.Item("Address2value").ToString
                row.Item("SEHIR") = satir.Item("Cityvalue").ToString
                row.Item("ILCE") = satir.Item("Districtvalue").ToString
                row.Item("SEMT") = satir.Item("Townvalue").ToString
                row.Item("ULKE") = satir.Item("Countryvalue").ToString
                row.Item("TEL") = satir.Item("Telephone1value").ToString
                row.Item("VNO") = satir.Item("Tax_Idvalue").ToString
                row.Item("VD") = satir.Item("Tax_Officevalue").ToString
                row.Item("ILGILI") = satir.Item("Contactvalue").ToString
                row.Item("TICISLMGRP") = satir.Item("Trading_Grpvalue").ToString
                row.Item("TCNO") = satir.Item("IDTCNovalue").ToString
                ' Every row gets PROFILID "2" whatever ProfileIdvalue holds. SEC, VAR and HATA
                ' start as "0", "0" and empty, and hatakontrol fills VAR and HATA later.
                row.Item("PROFILID") = "2"

                row.Item("MUHHESAP") = ""
                ' Finds the posting definitions whose CardRefvalue matches this card's internal
                ' reference. When several match, the loop leaves the last one's AccountRefCode;
                ' when none match, MUHHESAP stays empty.
                Dim secilenm() As DataRow = muhhesapdata.Select("CardRefvalue='" + satir.Item("Internal_Referencevalue").ToString + "'")
                For Each satirm As DataRow In secilenm
                    row.Item("MUHHESAP") = satirm.Item("AccountRefCode").ToString

                Next


                FATURA.CARI.Rows.Add(row)
            Next
            Try
                ' Applies the current search filter; carixmloku and arabul reset caribulquery to
                ' empty before a run.
                cariaramayukle(caribulquery)
            Catch

            End Try


        Catch
            carixmlyolu = ""
            GridControl1.DataSource = Nothing
            progresKapat()
            XtraMessageBox.Show("Xml Yükleme Hatası." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Filters FATURA.CARI with the given expression into a new table, runs the database checks on
    ''' that copy, binds it to the grid, then closes the progress form and opens the error list.
    ''' Because konrtoledilendata is a copy, edits and deletions in the grid do not reach
    ''' FATURA.CARI.
    ''' </summary>
    Sub cariaramayukle(query As String)
        konrtoledilendata.Columns.Clear()

        konrtoledilendata.Clear()
        Try
            ' An empty query selects every row. CopyToDataTable throws when nothing matches, and
            ' that exception is what leads to the "no records" message in the Catch below.
            konrtoledilendata = FATURA.CARI.Select(query).CopyToDataTable
            Try
                hatakontrol()

            Catch

            End Try


            GridControl1.DataSource = konrtoledilendata
            GridControl1.Refresh()
            GridControl1.RefreshDataSource()
            progresKapat()
            hataformuAc()
        Catch
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Turns an account type code into its label: "1" buyer, "2" seller, "3" both; any other code
    ''' gives an empty string.
    ''' </summary>
    Function malzemetipibul(tipno As String) As String
        Dim tip As String = ""
        If tipno = "1" Then tip = "Alıcı"
        If tipno = "2" Then tip = "Satıcı"
        If tipno = "3" Then tip = "Alıcı + Satıcı"
        Return tip
    End Function

    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub
    ''' <summary>
    ''' Needs parsed cards in caridata. It clears the filter, shows jgcaribulform modally, and
    ''' continues only when cariaramatamam is True; it then rebuilds the list using whatever
    ''' caribulquery holds after the dialog.
    ''' </summary>
    Sub arabul()
        If caridata.Rows.Count = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        caribulquery = ""

        jgcaribulform.ShowDialog()
        If cariaramatamam = False Then
            Exit Sub
        End If
        yuklemeiptal = False
        progresformu.yer = "cariyukle"
        progresAc()

    End Sub
    ''' <summary>
    ''' Checks each row of konrtoledilendata against two company tables, where sorgufirmalı supplies
    ''' the table prefix. It reuses the shared command and reader from sqlservermodul, which is why
    ''' each block closes rs on both paths before the next query.
    ''' </summary>
    Sub hatakontrol()
        ' Called once with True before the loop; every error found per row is recorded with False.
        Hatakaydet(True, CariHatayeri.CARIHATA, "")

        progresTex("Kontrol Ediliyor...")

        progresMax(konrtoledilendata.Rows.Count - 1)
        For i As Integer = 0 To konrtoledilendata.Rows.Count - 1
            Application.DoEvents()

            progresValue(i)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            Try
                sqlservermodul.cmd.Connection = sqlservermodul.con
                ' A card code found in CLCARD, excluding card type 22, sets VAR to "1". A missing
                ' card is logged as an error but does not set HATA, so that row is not painted
                ' red.
                sqlservermodul.cmd.CommandText = "SELECT * FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE=@CODE"
                sqlservermodul.cmd.Parameters.Clear()
                sqlservermodul.cmd.Parameters.AddWithValue("@CODE", konrtoledilendata.Rows(i).Item("KODU").ToString)
                sqlservermodul.rs = sqlservermodul.cmd.ExecuteReader
                sqlservermodul.rs.Read()
                If sqlservermodul.rs.HasRows Then
                    konrtoledilendata.Rows(i).Item("VAR") = "1"
                Else
                    konrtoledilendata.Rows(i).Item("VAR") = "0"
                    Hatakaydet(False, CariHatayeri.CARIHATA, "<1>" & konrtoledilendata.Rows(i).Item("KODU") & "<1>" & konrtoledilendata.Rows(i).Item("KODU") & " Kodlu Cari Bulunamadı")
                End If
                sqlservermodul.rs.Close()
            Catch
                konrtoledilendata.Rows(i).Item("HATA") = "1"
                Hatakaydet(False, CariHatayeri.CARIHATA, "<1><1>" + Err.Description)
                sqlservermodul.rs.Close()
            End Try
            Try
                sqlservermodul.cmd.Connection = sqlservermodul.con
                ' Looks the row's MUHHESAP up among accounts with ACTIVE = '0'. If no such account
                ' exists, including when MUHHESAP is empty, HATA is set to "1" and the row is
                ' painted red.
                sqlservermodul.cmd.CommandText = "SELECT * FROM " & sorgufirmalı & "_EMUHACC WHERE ACTIVE='0' AND CODE=@CODE"
                sqlservermodul.cmd.Parameters.Clear()
                sqlservermodul.cmd.Parameters.AddWithValue("@CODE", konrtoledilendata.Rows(i).Item("MUHHESAP").ToString)
                sqlservermodul.rs = sqlservermodul.cmd.ExecuteReader
                sqlservermodul.rs.Read()
                If sqlservermodul.rs.HasRows = False Then
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    Hatakaydet(False, CariHatayeri.CARIMUHKODHATA, "<1>" & konrtoledilendata.Rows(i).Item("MUHHESAP") & "<1>" & konrtoledilendata.Rows(i).Item("MUHHESAP") & " Kodlu Muhasebe Hesabı Bulunamadı")
                End If
                sqlservermodul.rs.Close()
            Catch
                konrtoledilendata.Rows(i).Item("HATA") = "1"

                Hatakaydet(False, CariHatayeri.CARIMUHKODHATA, "<1><1>" + Err.Description)
                sqlservermodul.rs.Close()
            End Try


        Next
        ' Commits the VAR and HATA edits, so the table has no pending changes when it is bound to
        ' the grid.
        konrtoledilendata.AcceptChanges()
    End Sub

    Private Sub BarLargeButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay",
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Removes the selected rows from konrtoledilendata only; a later refresh rebuilds them
            ' from FATURA.CARI.
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If


    End Sub

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        ' Reopens the error list that cariaramayukle shows automatically after each load.
        hataformuAc()
    End Sub
End Class
