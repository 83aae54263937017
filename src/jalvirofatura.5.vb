' Handles the toolbar and menu commands of a DevExpress grid form: exporting GridView1 to files,
' print preview, deleting rows, marking rows through the "SEC" column, and starting an XML save.
' Each export handler passes a format code to listekaydet, which shows SaveFileDialog1 and calls
' the matching GridView1 export. Each marking handler writes "1" or "0" into SEC and then calls
' aktarilankontrol, which clears SEC again on rows whose VAR is "1" while lgvarsec is "1". The XML
' save checks faturaxmlyolu and the marked rows, proposes a file name built from the current time
' and a label from faturakaydetadibul, and stores the chosen folder in a file under the startup
' path. It then assigns yuklemeiptal and progresformu.yer before calling progresAc.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports System.IO

Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The export menu items differ only in the code they pass to listekaydet: 1 Excel, 2 PDF, 3
    ''' text, 4 HTML, 5 RTF.
    ''' </summary>
    Private Sub exelkaydetmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles exelkaydetmenu.ItemClick
        listekaydet(1)

    End Sub

    Private Sub pdfkaydetmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles pdfkaydetmenu.ItemClick
        listekaydet(2)
    End Sub

    ''' <summary>
    ''' HTML uses code 4 and text uses code 3, so the codes do not follow the order of these
    ''' handlers.
    ''' </summary>
    Private Sub htmlkaydetmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles htmlkaydetmenu.ItemClick
        listekaydet(4)
    End Sub

    Private Sub textkaydetmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles textkaydetmenu.ItemClick
        listekaydet(3)
    End Sub

    Private Sub rtfkatdetmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles rtfkatdetmenu.ItemClick
        listekaydet(5)
    End Sub

    ''' <summary>
    ''' tip has no declared type, so the Integer from the handlers is compared with the string codes
    ''' by late-bound conversion; for example, 4 matches only the "4" block. Only one block can
    ''' match a given code.
    ''' </summary>
    Sub listekaydet(ByVal tip) 'tip 1= exel 2= pdf
        ' An empty grid stops the export before any dialog opens.
        If GridView1.RowCount = 0 Then XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Return

        ' Clearing FileName stops the dialog from proposing the previous export's name, which may
        ' carry another format's extension.
        SaveFileDialog1.FileName = ""
        If tip = "1" Then
            SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
            SaveFileDialog1.FilterIndex = 0 : SaveFileDialog1.Title = "Exel Olarak Kaydet"
            ' Cancel leaves the whole method, so nothing is written.
            Dim g = SaveFileDialog1.ShowDialog : If g = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' With AutoWidth off, the export keeps the on-screen column widths instead of fitting
            ' the columns to the page width.
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToXlsx(SaveFileDialog1.FileName)
        End If
        If tip = "2" Then
            SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
            SaveFileDialog1.FilterIndex = 0 : SaveFileDialog1.Title = "Pdf Olarak Kaydet"
            Dim g = SaveFileDialog1.ShowDialog : If g = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToPdf(SaveFileDialog1.FileName)
        End If
        If tip = "3" Then
            SaveFileDialog1.Filter = "(*.txt)|*.txt"
            SaveFileDialog1.FilterIndex = 0 : SaveFileDialog1.Title = "Text Olarak Kaydet"
            Dim g = SaveFileDialog1.ShowDialog : If g = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToText(SaveFileDialog1.FileName)
        End If
        If tip = "4" Then
            SaveFileDialog1.Filter = "(*.html)|*.html"
            SaveFileDialog1.FilterIndex = 0 : SaveFileDialog1.Title = "Html Olarak Kaydet"
            Dim g = SaveFileDialog1.ShowDialog : If g = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            ' EmbedImagesInHTML keeps any images inside the single saved HTML file.
            Dim htmlExportOptions As New HtmlExportOptions()
            htmlExportOptions.EmbedImagesInHTML = True
            GridView1.ExportToHtml(SaveFileDialog1.FileName, htmlExportOptions)
        End If
        If tip = "5" Then
            SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
            SaveFileDialog1.FilterIndex = 0 : SaveFileDialog1.Title = "Rtf Olarak Kaydet"
            Dim g = SaveFileDialog1.ShowDialog : If g = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToRtf(SaveFileDialog1.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Preview is refused on an empty grid, the same check the export uses.
    ''' </summary>
    Private Sub listeyazmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles listeyazmenu.ItemClick
        If GridView1.RowCount = 0 Then XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        GridView1.ShowPrintPreview()

    End Sub

    ''' <summary>
    ''' Does exactly what listeyazmenu does.
    ''' </summary>
    Private Sub BarLargeButtonItem9_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If GridView1.RowCount = 0 Then XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        GridView1.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' DeleteSelectedRows acts on the grid's own row selection, not on the SEC marks. The
    ''' confirmation must be answered Yes before anything is removed.
    ''' </summary>
    Private Sub BarLargeButtonItem6_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        If XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If

    End Sub

    ''' <summary>
    ''' SEC holds the strings "1" and "0". The mark set here can be undone at once by
    ''' aktarilankontrol; for example, with lgvarsec "1" and the focused row's VAR "1", SEC ends as
    ''' "0".
    ''' </summary>
    Private Sub secmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles secmenu.ItemClick
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
        aktarilankontrol()
    End Sub

    Private Sub tumunusecmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tumunusecmenu.ItemClick
        ' Row handles 0 to RowCount-1 cover the rows currently shown by the view.
        For I = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(I, "SEC", "1")
        Next
        GridView1.RefreshData()
        aktarilankontrol()
    End Sub

    Private Sub efaturaolansecmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles efaturaolansecmenu.ItemClick
        For I = 0 To GridView1.RowCount - 1
            ' Rows with EFAT "1" are marked and every other row is cleared, so the result replaces
            ' the earlier marking rather than adding to it.
            If GridView1.GetRowCellValue(I, "EFAT") = "1" Then
                GridView1.SetRowCellValue(I, "SEC", "1")
            Else
                GridView1.SetRowCellValue(I, "SEC", "0")
            End If

        Next
        GridView1.RefreshData()
        aktarilankontrol()

    End Sub

    Private Sub efaturaolmayansecmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles efaturaolmayansecmenu.ItemClick
        For I = 0 To GridView1.RowCount - 1
            ' Rows with EFAT "0" or an empty EFAT are marked and the rest are cleared, the reverse
            ' of efaturaolansecmenu.
            If GridView1.GetRowCellValue(I, "EFAT") = "0" Or GridView1.GetRowCellValue(I, "EFAT") = "" Then
                GridView1.SetRowCellValue(I, "SEC", "1")
            Else
                GridView1.SetRowCellValue(I, "SEC", "0")
            End If

        Next
        GridView1.RefreshData()
        aktarilankontrol()

    End Sub

    Private Sub seckaldirmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles seckaldirmenu.ItemClick
        ' Clears only the focused row; aktarilankontrol then runs so every selection change ends
        ' the same way.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
        aktarilankontrol()
    End Sub

    Private Sub tumseckaldirmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tumseckaldirmenu.ItemClick
        For I = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(I, "SEC", "0")
        Next
        GridView1.RefreshData()
        aktarilankontrol()
    End Sub

    ''' <summary>
    ''' When lgvarsec is "1", any row with VAR "1" has its SEC forced to "0". When lgvarsec is
    ''' anything else, rows keep whatever marks the caller set.
    ''' </summary>
    Sub aktarilankontrol()
        For I = 0 To GridView1.RowCount - 1
            If lgvarsec = "1" And GridView1.GetRowCellValue(I, "VAR") = "1" Then
                GridView1.SetRowCellValue(I, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()

    End Sub

    ''' <summary>
    ''' Unlike BarLargeButtonItem6, this deletes the selected rows without asking for confirmation.
    ''' </summary>
    Private Sub silmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles silmenu.ItemClick
        If GridView1.RowCount = 0 Then XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        GridView1.DeleteSelectedRows()
        GridView1.RefreshData()

    End Sub


    Private Sub xmlkaydetbuton_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        xmlkaydetme()
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        xmlkaydetme()

    End Sub

    ''' <summary>
    ''' The checks run in order: a loaded invoice XML (faturaxmlyolu), then at least one data row,
    ''' then at least one SEC-marked row, then at least one marked row with a TUR value. Each
    ''' failure shows a message and returns before any dialog opens.
    ''' </summary>
    Sub xmlkaydetme()

        If faturaxmlyolu = "" Then XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        If GridView1.DataRowCount = 0 Then XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        Dim faturasatir As Integer
        Dim secilisatir As Integer

        ' Both flags only change from 0 to 1. For example, with two marked rows where one has TUR
        ' "7" and one is empty, both flags end as 1 and the save continues.
        For I = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(I, "SEC") = "1" Then
                If GridView1.GetRowCellValue(I, "TUR") <> "" Then
                    faturasatir = 1
                End If
                secilisatir = 1
            End If
        Next
        If secilisatir = 0 Then XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbNewLine & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        If faturasatir = 0 Then XtraMessageBox.Show("Seçilen Kayıtların Fatura Türü Bulunamadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        Dim eskiyuklemeyeri = ""
        Try
            ' Reads the folder used last time. If the file cannot be read, the error is swallowed
            ' and the dialog keeps its default directory.
            eskiyuklemeyeri = File.ReadAllText(Application.StartupPath & "\liste\jalvirofatsavepath.xml", System.Text.Encoding.Default)
            SaveFileDialog1.InitialDirectory = eskiyuklemeyeri
        Catch
        End Try
        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' The name is day-month-year, then hour-minute, then the type label in brackets. The label
        ' comes from row 0's TUR, whether or not row 0 is marked; for example, TUR "7" gives
        ' "(Parakende satış faturası)". A code with no label gives "()".
        SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & _
            " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (" & faturakaydetadibul(GridView1.GetRowCellValue(0, "TUR")) & ")"
        ' Only OK continues; the chosen path is kept in xmladi.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        If xmladi = "" Then Exit Sub
        eskiyuklemeyeri = Path.GetDirectoryName(xmladi)
        Try
            ' Writes the chosen folder back to the same file so the next save opens there; a
            ' failed write is ignored.
            System.IO.File.WriteAllText(Application.StartupPath & "\liste\jalvirofatsavepath.xml", System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName), System.Text.Encoding.Default)
        Catch
        End Try

        ' yuklemeiptal and progresformu.yer are assigned before progresAc is called. No XML is
        ' written in this method itself.
        yuklemeiptal = False
        progresformu.yer = "jalviroxmlyaz"
        progresAc()

    End Sub

    ''' <summary>
    ''' Maps a TUR code string to an invoice-type label, for example "12" to "Satınalma vade farkı
    ''' faturası". Codes with no branch here, such as "11" or "15", return an empty string.
    ''' </summary>
    Function faturakaydetadibul(ByVal deger As String) As String
        Dim faturakaydetadi = ""
        If deger = "1" Then
            faturakaydetadi = "Satınalma faturası"
        ElseIf deger = "2" Then
            faturakaydetadi = "Parakende satış iade faturası"
        ElseIf deger = "3" Then
            faturakaydetadi = "Toptan satış iade faturası"
        ElseIf deger = "4" Then
            faturakaydetadi = "Alınan hizmet faturası"
        ElseIf deger = "5" Then
            faturakaydetadi = "Alınan proforma fatura"
        ElseIf deger = "6" Then
            faturakaydetadi = "Satınalma iade faturası"
        ElseIf deger = "7" Then
            faturakaydetadi = "Parakende satış faturası"
        ElseIf deger = "8" Then
            faturakaydetadi = "Toptan satış faturası"
        ElseIf deger = "9" Then
            faturakaydetadi = "Verilen hizmet faturası"
        ElseIf deger = "10" Then
            faturakaydetadi = "Verilen proforma fatura"
        ElseIf deger = "12" Then
            faturakaydetadi = "Satınalma vade farkı faturası"
        ElseIf deger = "13" Then
            faturakaydetadi = "Satınalma fiyat farkı faturası"
        ElseIf deger = "14" Then
            faturakaydetadi = "Satış fiyat farkı faturası"
        ElseIf deger = "21" Then
            faturakaydetadi = "Varlık satınalma faturası"
        ElseIf deger = "26" Then
            faturakaydetadi = "Müstahsil makbuzu"
        End If
        Return faturakaydetadi

    End Function
End Class
