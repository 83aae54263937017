' Runs the grid actions of the form: exporting or printing the list, deleting rows, marking rows
' through the SEC column, and starting the XML save for invoices or dispatch notes. Every marking
' handler writes SEC, then calls aktarilankontrol, which can clear marks on rows whose VAR is "1",
' and then calls sablonover. Both XML save routines check that faturaxmlyolu is set, that rows
' exist, and that at least one marked row has a TUR value. They then offer a file name built from
' the current time and a type name, and remember the chosen folder. Finally they set the shared
' fields xmladi, yuklemeiptal and progresformu.yer before calling progresAc.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports System.Text
Imports System.IO

Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The export handlers pass listekaydet a numeric format code: 1 is Excel, 2 is PDF, 3 is text,
    ''' 4 is HTML and 5 is RTF.
    ''' </summary>
    Private Sub exelkaydetmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles exelkaydetmenu.ItemClick
        listekaydet(1)
    End Sub

    Private Sub pdfkaydetmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles pdfkaydetmenu.ItemClick
        listekaydet(2)
    End Sub

    Private Sub htmlkaydetmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles htmlkaydetmenu.ItemClick
        listekaydet(4)
    End Sub

    Private Sub textkaydetmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles textkaydetmenu.ItemClick
        listekaydet(3)
    End Sub

    Private Sub rtfkatdetmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles rtfkatdetmenu.ItemClick
        listekaydet(5)
    End Sub

    ''' <summary>
    ''' The tip parameter is untyped, so the integer from each handler is compared with the string
    ''' codes "1" to "5" by late-bound comparison. Each format has its own If block, and only the
    ''' matching block runs. With an empty grid the method only shows the no-records message.
    ''' </summary>
    Sub listekaydet(ByVal tip)
        If Me.GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The same SaveFileDialog1 is also used by the XML saves, so its FileName is cleared
            ' first to keep an earlier name from being offered again.
            Me.SaveFileDialog1.FileName = ""
            Dim ss
            If tip = "1" Then
                Me.SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
                Me.SaveFileDialog1.FilterIndex = 0
                Me.SaveFileDialog1.Title = "Exel Olarak Kaydet"
                ss = Me.SaveFileDialog1.ShowDialog()
                ' Only Cancel aborts. Any other dialog result goes on to export to the chosen
                ' FileName.
                If ss = DialogResult.Cancel Then
                    Exit Sub
                End If
                ' With AutoWidth off, columns keep their grid widths in the export instead of
                ' being stretched to the page width.
                Me.GridView1.OptionsPrint.AutoWidth = False
                Me.GridView1.ExportToXlsx(Me.SaveFileDialog1.FileName)
            End If
            If tip = "2" Then
                Me.SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
                Me.SaveFileDialog1.FilterIndex = 0
                Me.SaveFileDialog1.Title = "Pdf Olarak Kaydet"
                ss = Me.SaveFileDialog1.ShowDialog()
                If ss = DialogResult.Cancel Then
                    Exit Sub
                End If
                Me.GridView1.OptionsPrint.AutoWidth = False
                Me.GridView1.ExportToPdf(Me.SaveFileDialog1.FileName)
            End If
            If tip = "3" Then
                Me.SaveFileDialog1.Filter = "(*.txt)|*.txt"
                Me.SaveFileDialog1.FilterIndex = 0
                Me.SaveFileDialog1.Title = "Text Olarak Kaydet"
                ss = Me.SaveFileDialog1.ShowDialog()
                If ss = DialogResult.Cancel Then
                    Exit Sub
                End If
                Me.GridView1.OptionsPrint.AutoWidth = False
                Me.GridView1.ExportToText(Me.SaveFileDialog1.FileName)
            End If
            If tip = "4" Then
                Me.SaveFileDialog1.Filter = "(*.html)|*.html"
                Me.SaveFileDialog1.FilterIndex = 0
                Me.SaveFileDialog1.Title = "Html Olarak Kaydet"
                ss = Me.SaveFileDialog1.ShowDialog()
                If ss = DialogResult.Cancel Then
                    Exit Sub
                End If
                Me.GridView1.OptionsPrint.AutoWidth = False
                ' EmbedImagesInHTML keeps images inside the single HTML file instead of writing
                ' them as separate files next to it.
                Dim options As HtmlExportOptions = New HtmlExportOptions()
                options.EmbedImagesInHTML = True
                Me.GridView1.ExportToHtml(Me.SaveFileDialog1.FileName, options)
            End If
            If tip = "5" Then
                Me.SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
                Me.SaveFileDialog1.FilterIndex = 0
                Me.SaveFileDialog1.Title = "Rtf Olarak Kaydet"
                ss = Me.SaveFileDialog1.ShowDialog()
                If ss = DialogResult.Cancel Then
                    Exit Sub
                End If
                Me.GridView1.OptionsPrint.AutoWidth = False
                Me.GridView1.ExportToRtf(Me.SaveFileDialog1.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a print preview of the grid as it is shown. An empty list gets the no-records warning
    ''' instead.
    ''' </summary>
    Private Sub listeyazmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles listeyazmenu.ItemClick
        If Me.GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            Me.GridView1.ShowPrintPreview()
        End If
    End Sub

    ''' <summary>
    ''' Gives the same print preview as the list print menu.
    ''' </summary>
    Private Sub BarLargeButtonItem9_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If Me.GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            Me.GridView1.ShowPrintPreview()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the grid's own selected rows only after the user answers Yes. The SEC marks play no
    ''' part in this deletion.
    ''' </summary>
    Private Sub BarLargeButtonItem6_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If Me.GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim sonuc = XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If sonuc = DialogResult.Yes Then
                GridView1.DeleteSelectedRows()
                GridView1.RefreshData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every marking handler follows the same order: write SEC, run aktarilankontrol, then run
    ''' sablonover. This way sablonover is called after aktarilankontrol has had its chance to clear
    ''' marks.
    ''' </summary>
    Private Sub secmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles secmenu.ItemClick
        ' Only the focused row is marked. SEC holds the strings "1" and "0", and the XML saves
        ' compare against these.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
        aktarilankontrol()
        sablonover()
    End Sub

    Private Sub tumunusecmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tumunusecmenu.ItemClick

        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next
        GridView1.RefreshData()
        aktarilankontrol()
        sablonover()
    End Sub

    Private Sub efaturaolansecmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles efaturaolansecmenu.ItemClick
        For i As Integer = 0 To GridView1.RowCount - 1
            ' Rows whose EFAT is 1, 11, 2, 22, 3 or 33 are marked and every other row is cleared,
            ' so earlier marks are replaced rather than added to. For example, EFAT "22" sets SEC
            ' to "1" and EFAT "4" sets it to "0".
            If GridView1.GetRowCellValue(i, "EFAT") = "1" Or GridView1.GetRowCellValue(i, "EFAT") = "11" Or GridView1.GetRowCellValue(i, "EFAT") = "2" Or GridView1.GetRowCellValue(i, "EFAT") = "22" Or GridView1.GetRowCellValue(i, "EFAT") = "3" Or GridView1.GetRowCellValue(i, "EFAT") = "33" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()
        aktarilankontrol()
        sablonover()
    End Sub

    Private Sub efaturaolmayansecmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles efaturaolmayansecmenu.ItemClick
        For i As Integer = 0 To GridView1.RowCount - 1
            ' Only an EFAT of "0" or an empty one is marked here. A value such as "4" matches
            ' neither this set nor the previous one, so both menus leave that row unmarked.
            If GridView1.GetRowCellValue(i, "EFAT") = "0" Or GridView1.GetRowCellValue(i, "EFAT") = "" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()
        aktarilankontrol()
        sablonover()
    End Sub

    Private Sub seckaldirmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles seckaldirmenu.ItemClick
        ' Clears the mark on the focused row only.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
        aktarilankontrol()
        sablonover()
    End Sub

    Private Sub tumseckaldirmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles tumseckaldirmenu.ItemClick

        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "0")
        Next
        GridView1.RefreshData()
        aktarilankontrol()
        sablonover()
    End Sub

    ''' <summary>
    ''' When lgvarsec is "1", every row with VAR "1" has SEC reset to "0", which overrides a handler
    ''' that has just marked it. With any other lgvarsec, no marks change. The RefreshData at the
    ''' end also refreshes the view for the single-row handlers, which do not refresh it themselves.
    ''' </summary>
    Sub aktarilankontrol()
        For i As Integer = 0 To GridView1.RowCount - 1
            If lgvarsec = "1" And GridView1.GetRowCellValue(i, "VAR") = "1" Then
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub silmenu_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles silmenu.ItemClick
        If Me.GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Unlike the toolbar delete, this one asks for no confirmation. sablonover runs after
            ' the refresh, so it sees only the remaining rows.
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
            sablonover()
        End If
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item both run the same invoice XML save.
    ''' </summary>
    Private Sub xmlkaydetbuton_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        faturaxmlkaydetme()
    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        faturaxmlkaydetme()
    End Sub
    ''' <summary>
    ''' The save dialog is reached only if each guard passes in turn: faturaxmlyolu must be
    ''' non-empty, the view must hold data rows, at least one row must have SEC "1", and at least
    ''' one of those rows must have a non-empty TUR.
    ''' </summary>
    Sub faturaxmlkaydetme()
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' DataRowCount counts data rows only, without group rows.
        If Me.GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' aykc becomes 1 as soon as any row is marked. ayks becomes 1 once a marked row has a
            ' TUR. Marked rows with an empty TUR are accepted as long as one marked row has a
            ' type.
            Dim ayks As Integer = 0
            Dim aykc As Integer = 0
            Dim yol As String

            For i As Integer = 0 To Me.GridView1.DataRowCount - 1
                If Me.GridView1.GetRowCellValue(i, "SEC") = "1" Then
                    ' TUR is read through the view with the same row handle as SEC, so sorting,
                    ' filtering or deleted rows do not change which record is checked.
                    If Me.GridView1.GetRowCellValue(i, "TUR") <> "" Then
                        ayks = 1

                    End If

                    aykc = 1
                End If
            Next

            If aykc = 0 Then
                XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                If ayks = 0 Then
                    XtraMessageBox.Show("Seçilen Kayıtların Fiş Türü Bulunamadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                    yol = ""
                    Try
                        ' The last used save folder is kept in liste\jalvirofatsavepath.xml. If
                        ' that file is missing or unreadable, the error is swallowed and the
                        ' dialog opens at its default folder.
                        yol = System.IO.File.ReadAllText(Application.StartupPath & "\liste\jalvirofatsavepath.xml", System.Text.Encoding.Default)
                        Me.SaveFileDialog1.InitialDirectory = yol
                    Catch
                    End Try
                    ' DefaultExt adds ".xml" when the typed name has no extension.
                    Me.SaveFileDialog1.DefaultExt = "xml"
                    Me.SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
                    ' The name has the form day-month-year hour-minute, followed by a type name in
                    ' parentheses. The "00" format pads single digits, so day 5 becomes 05, while
                    ' the year keeps all its digits. The type comes from row 0's TUR, whatever
                    ' rows are marked. For example, TUR "8" gives "(Toptan satış faturası)", and
                    ' an unmapped code such as "11" gives "()".
                    SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (" & faturakaydetadibul(Me.GridView1.GetRowCellValue(0, "TUR")) & ")"
                    Dim result = SaveFileDialog1.ShowDialog()
                    ' Any result other than OK leaves before xmladi or any other shared field is
                    ' changed.
                    If result = System.Windows.Forms.DialogResult.OK Then
                        xmladi = SaveFileDialog1.FileName
                    Else
                        Exit Sub
                    End If
                    ' An empty file name also stops the save before the progress form is opened.
                    If xmladi = "" Then
                        Exit Sub
                    End If
                    yol = IO.Path.GetDirectoryName(xmladi)
                    Try
                        ' Writes the chosen folder back so the next save opens there. A failed
                        ' write is ignored and the save still goes on.
                        System.IO.File.WriteAllText(Application.StartupPath & "\liste\jalvirofatsavepath.xml", System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName), System.Text.Encoding.Default)
                    Catch
                    End Try
                    ' xmladi, yuklemeiptal and progresformu.yer are all set before progresAc is
                    ' called. The yer value "digitalfaturayaz" is what sets this run apart from
                    ' the dispatch-note save.
                    yuklemeiptal = False
                    progresformu.yer = "digitalfaturayaz"
                    progresAc()
                End If
            End If
        End If
    End Sub

    Private Sub BarLargeButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem3.ItemClick
        ' The toolbar button and the menu item both run the same dispatch-note XML save.
        irsaliyexmlkaydetme()
    End Sub

    Private Sub BarButtonItem28_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem28.ItemClick
        irsaliyexmlkaydetme()
    End Sub
    ''' <summary>
    ''' Follows the same guards, folder memory and hand-off as faturaxmlkaydetme. It differs only in
    ''' naming the file through irsaliyekaydetadibul and in the yer value it sets.
    ''' </summary>
    Sub irsaliyexmlkaydetme()
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Me.GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim ayks As Integer = 0
            Dim aykc As Integer = 0
            Dim yol As String

            For i As Integer = 0 To Me.GridView1.DataRowCount - 1
                If Me.GridView1.GetRowCellValue(i, "SEC") = "1" Then
                    ' Same rule as the invoice path: TUR is read from the same view row as SEC.
                    If Me.GridView1.GetRowCellValue(i, "TUR") <> "" Then
                        ayks = 1

                    End If

                    aykc = 1
                End If
            Next

            If aykc = 0 Then
                XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                If ayks = 0 Then
                    XtraMessageBox.Show("Seçilen Kayıtların Fiş Türü Bulunamadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else

                    yol = ""
                    Try
                        yol = System.IO.File.ReadAllText(Application.StartupPath & "\liste\jalvirofatsavepath.xml", System.Text.Encoding.Default)
                        Me.SaveFileDialog1.InitialDirectory = yol
                    Catch
                    End Try
                    Me.SaveFileDialog1.DefaultExt = "xml"
                    Me.SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
                    ' The name uses the dispatch codes. For example, a row 0 TUR of "8-2" gives
                    ' "(Toptan satış irsaliyesi)", while a plain "8" is not mapped here and gives
                    ' "()".
                    SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (" & irsaliyekaydetadibul(Me.GridView1.GetRowCellValue(0, "TUR")) & ")"
                    Dim result = SaveFileDialog1.ShowDialog()
                    If result = System.Windows.Forms.DialogResult.OK Then
                        xmladi = SaveFileDialog1.FileName
                    Else
                        Exit Sub
                    End If
                    If xmladi = "" Then
                        Exit Sub
                    End If
                    yol = IO.Path.GetDirectoryName(xmladi)
                    Try
                        System.IO.File.WriteAllText(Application.StartupPath & "\liste\jalvirofatsavepath.xml", System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName), System.Text.Encoding.Default)
                    Catch
                    End Try
                    yuklemeiptal = False
                    ' This yer value, "digitalfaturairsaliyeyaz", is what sets the dispatch-note
                    ' run apart from the invoice run.
                    progresformu.yer = "digitalfaturairsaliyeyaz"
                    progresAc()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps an invoice type code to the Turkish name used in the file name. Only codes 1 to 10, 12
    ''' to 14, 21 and 26 are known. Anything else, including "11" or an empty value, returns "".
    ''' </summary>
    Function faturakaydetadibul(deger As String) As String
        Dim adi As String = ""
        If deger = "1" Then
            adi = "Satınalma faturası"
        ElseIf deger = "2" Then
            adi = "Parakende satış iade faturası"
        ElseIf deger = "3" Then
            adi = "Toptan satış iade faturası"
        ElseIf deger = "4" Then
            adi = "Alınan hizmet faturası"
        ElseIf deger = "5" Then
            adi = "Alınan proforma fatura"
        ElseIf deger = "6" Then
            adi = "Satınalma iade faturası"
        ElseIf deger = "7" Then
            adi = "Parakende satış faturası"
        ElseIf deger = "8" Then
            adi = "Toptan satış faturası"
        ElseIf deger = "9" Then
            adi = "Verilen hizmet faturası"
        ElseIf deger = "10" Then
            adi = "Verilen proforma fatura"
        ElseIf deger = "12" Then
            adi = "Satınalma vade farkı faturası"
        ElseIf deger = "13" Then
            adi = "Satınalma fiyat farkı faturası"
        ElseIf deger = "14" Then
            adi = "Satış fiyat farkı faturası"
        ElseIf deger = "21" Then
            adi = "Varlık satınalma faturası"
        ElseIf deger = "26" Then
            adi = "Müstahsil makbuzu"
        End If
        Return adi
    End Function

    ''' <summary>
    ''' Dispatch codes mostly have the form "N-2". The exceptions are "1", which has no suffix, and
    ''' "26-3". A code without its suffix, such as "8", matches nothing and returns "".
    ''' </summary>
    Function irsaliyekaydetadibul(deger As String) As String
        Dim adi As String = ""
        If deger = "1" Then
            adi = "Satınalma irsaliyesi"
        ElseIf deger = "2-2" Then
            adi = "Parakende satış iade irsaliyesi"
        ElseIf deger = "3-2" Then
            adi = "Toptan satış iade irsaliyesi"
        ElseIf deger = "4-2" Then
            adi = "Alınan hizmet irsaliyesi"
        ElseIf deger = "5-2" Then
            adi = "Alınan proforma fatura"
        ElseIf deger = "6-2" Then
            adi = "Satınalma iade irsaliyesi"
        ElseIf deger = "7-2" Then
            adi = "Parakende satış irsaliyesi"
        ElseIf deger = "8-2" Then
            adi = "Toptan satış irsaliyesi"
        ElseIf deger = "9-2" Then
            adi = "Verilen hizmet irsaliyesi"
        ElseIf deger = "10-2" Then
            adi = "Verilen proforma irsaliyesi"
        ElseIf deger = "12-2" Then
            adi = "Satınalma vade farkı irsaliyesi"
        ElseIf deger = "13-2" Then
            adi = "Satınalma fiyat farkı irsaliyesi"
        ElseIf deger = "14-2" Then
            adi = "Satış fiyat farkı irsaliyesi"
        ElseIf deger = "21-2" Then
            adi = "Varlık satınalma irsaliyesi"
        ElseIf deger = "26-3" Then
            adi = "Müstahsil makbuzu"
        End If
        Return adi
    End Function

    ''' <summary>
    ''' Returns the numeric part of a dispatch code, so "8-2" gives "8" and "26-3" gives "26". The
    ''' plain "1" gives "6", the same as "6-2". An unknown code falls through to the empty adi.
    ''' </summary>
    Function irsaliyekaydetirsaliyetturbul(deger As String) As String
        Dim adi As String = ""
        If deger = "1" Then
            Return "6"
        ElseIf deger = "2-2" Then
            Return "2"
        ElseIf deger = "3-2" Then
            Return "3"
        ElseIf deger = "4-2" Then
            Return "4"
        ElseIf deger = "5-2" Then
            Return "5"
        ElseIf deger = "6-2" Then
            Return "6"
        ElseIf deger = "7-2" Then
            Return "7"
        ElseIf deger = "8-2" Then
            Return "8"
        ElseIf deger = "9-2" Then
            Return "9"
        ElseIf deger = "10-2" Then
            Return "10"
        ElseIf deger = "12-2" Then
            Return "12"
        ElseIf deger = "13-2" Then
            Return "13"
        ElseIf deger = "14-2" Then
            Return "14"
        ElseIf deger = "21-2" Then
            Return "21"
        ElseIf deger = "26-3" Then
            Return "26"
        End If
        Return adi
    End Function

End Class
