' Handles the toolbar and menu actions of an invoice list form built around GridView1. It exports
' the grid to xlsx, pdf, text, html or rtf, shows print previews, deletes grid-selected rows, and
' sets the SEC column for the focused row or for rows reached by handle, optionally filtered on
' EFAT. Every SEC change ends in aktarilankontrol, which clears SEC again on rows whose VAR is "1"
' when lgvarsec is "1". xmlkaydetme checks faturaxmlyolu, the selection and the invoice types,
' then asks for a target file and remembers its folder in a file under the startup path. It sets
' xmladi, yuklemeiptal and progresformu.yer and then calls progresAc.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns

Partial Public Class ralvilorfatura
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub exelkaydetmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles exelkaydetmenu.ItemClick
        listekaydet(1)
    End Sub

    Private Sub pdfkaydetmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles pdfkaydetmenu.ItemClick
        listekaydet(2)
    End Sub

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
    ''' Each handler passes 1 to 5 (xlsx, pdf, text, html, rtf), and each branch compares tip with a
    ''' string such as "1". Because tip is an Object, VB converts the string to a number for that
    ''' comparison, so 1 matches "1". A value outside 1 to 5 passes the empty-list check and then
    ''' writes nothing.
    ''' </summary>
    Sub listekaydet(tip As Object)
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Clearing the name means a path from an earlier export is not offered again.
        SaveFileDialog1.FileName = ""

        If tip = "1" Then

            SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Exel Olarak Kaydet"
            Dim sec = SaveFileDialog1.ShowDialog()
            ' Only Cancel stops here. Any other dialog result goes on to export to the chosen
            ' FileName.
            If sec = Windows.Forms.DialogResult.Cancel Then Exit Sub
            ' With AutoWidth off, the export keeps the grid's own column widths instead of
            ' squeezing the columns to the page width.
            GridView1.OptionsPrint.AutoWidth = False
            GridView1.ExportToXlsx(SaveFileDialog1.FileName)

        End If

        If tip = "2" Then

            SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Pdf Olarak Kaydet"
            Dim sec = SaveFileDialog1.ShowDialog()
            If sec = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False

            GridView1.ExportToPdf(SaveFileDialog1.FileName)

        End If

        If tip = "3" Then

            SaveFileDialog1.Filter = "(*.txt)|*.txt"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Text Olarak Kaydet"
            Dim sec = SaveFileDialog1.ShowDialog()
            If sec = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False

            GridView1.ExportToText(SaveFileDialog1.FileName)

        End If

        If tip = "4" Then

            SaveFileDialog1.Filter = "(*.html)|*.html"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Html Olarak Kaydet"
            Dim sec = SaveFileDialog1.ShowDialog()
            If sec = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False

            Dim fr As HtmlExportOptions = New HtmlExportOptions()
            ' Images go inside the HTML file itself, so the export stays a single file.
            fr.EmbedImagesInHTML = True
            GridView1.ExportToHtml(SaveFileDialog1.FileName, fr)

        End If


        If tip = "5" Then

            SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
            SaveFileDialog1.FilterIndex = 0
            SaveFileDialog1.Title = "Rtf Olarak Kaydet"
            Dim sec = SaveFileDialog1.ShowDialog()
            If sec = Windows.Forms.DialogResult.Cancel Then Exit Sub
            GridView1.OptionsPrint.AutoWidth = False

            GridView1.ExportToRtf(SaveFileDialog1.FileName)


        End If

    End Sub

    Private Sub listeyazmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles listeyazmenu.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        GridView1.ShowPrintPreview()
    End Sub

    Private Sub BarLargeButtonItem9_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        GridView1.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Unlike silmenu, this asks for confirmation first. DeleteSelectedRows acts on the grid's row
    ''' selection, not on rows whose SEC is "1".
    ''' </summary>
    Private Sub BarLargeButtonItem6_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick

        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then


            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()


        End If

    End Sub

    Private Sub secmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles secmenu.ItemClick
        ' The flag can be reset straight away by aktarilankontrol if the row is marked VAR "1".
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
        aktarilankontrol()
    End Sub

    Private Sub tumunusecmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tumunusecmenu.ItemClick

        ' Rows are addressed by handle 0 to RowCount-1, so only rows the view currently shows get
        ' SEC "1".
        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next

        GridView1.RefreshData()
        aktarilankontrol()

    End Sub

    Private Sub efaturaolansecmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles efaturaolansecmenu.ItemClick

        For i As Integer = 0 To GridView1.RowCount - 1

            ' Only EFAT "1" selects a row, and every other value clears it. For example, EFAT
            ' values "1", "0" and "" give SEC "1", "0" and "0".
            If GridView1.GetRowCellValue(i, "EFAT") = "1" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If

        Next

        GridView1.RefreshData()

        aktarilankontrol()

    End Sub

    Private Sub efaturaolmayansecmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles efaturaolmayansecmenu.ItemClick

        For i As Integer = 0 To GridView1.RowCount - 1

            ' This is the mirror of the EFAT "1" filter. "0" and empty select a row, and any other
            ' value such as "1" clears it.
            If GridView1.GetRowCellValue(i, "EFAT") = "0" Or GridView1.GetRowCellValue(i, "EFAT") = "" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next

        GridView1.RefreshData()
        aktarilankontrol()


    End Sub

    Private Sub seckaldirmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles seckaldirmenu.ItemClick

        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")
        aktarilankontrol()

    End Sub

    Private Sub tumseckaldirmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles tumseckaldirmenu.ItemClick

        For i As Integer = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "0")
        Next
        GridView1.RefreshData()
        aktarilankontrol()

    End Sub

    ''' <summary>
    ''' When lgvarsec is "1", rows with VAR "1" are forced back to SEC "0", which is why every
    ''' selection handler calls this last. For example, selecting all three rows with VAR "1", "0"
    ''' and "1" leaves only the middle row selected. When lgvarsec is anything else, nothing
    ''' changes.
    ''' </summary>
    Sub aktarilankontrol()
        For i As Integer = 0 To GridView1.RowCount - 1
            If lgvarsec = "1" And GridView1.GetRowCellValue(i, "VAR") = "1" Then
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()
    End Sub

    ''' <summary>
    ''' This is the same delete as BarLargeButtonItem6, but with no Yes/No prompt.
    ''' </summary>
    Private Sub silmenu_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles silmenu.ItemClick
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

    Private Sub BarButtonItem2_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        xmlkaydetme()
    End Sub

    Sub xmlkaydetme()

        ' An empty faturaxmlyolu stops the save before any checks on the grid.
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' DataRowCount counts data rows only, so group rows do not make the list look non-empty.
        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' selecttip records that at least one row has SEC "1". kayitvarmi records that at least
        ' one of those rows also has a non-empty TUR. With two selected rows whose TUR is "" and
        ' "8", both flags become 1 and the save goes on. With one selected row whose TUR is "",
        ' the invoice-type error is shown.
        Dim kayitvarmi As Integer = 0
        Dim selecttip As Integer = 0

        For i As Integer = 0 To GridView1.DataRowCount - 1

            If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                ' TUR is read from the same grid row as SEC, so sorting or filtering the grid
                ' does not matter.
                If GridView1.GetRowCellValue(i, "TUR") <> "" Then
                    kayitvarmi = 1
                End If
                selecttip = 1
            End If

        Next

        If selecttip = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." + vbNewLine + "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If kayitvarmi = 0 Then
            XtraMessageBox.Show("Seçilen Kayıtların Fatura Türü Bulunamadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim pathstring As String

        pathstring = ""

        Try
            ' This reads the last used folder. If the file is missing or unreadable, the error is
            ' swallowed and the dialog opens at its default folder.
            pathstring = IO.File.ReadAllText(Application.StartupPath & "\liste\ralvilorfatsavepath.xml", System.Text.Encoding.Default)
            SaveFileDialog1.InitialDirectory = pathstring
        Catch ex As Exception

        End Try

        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' The name is day-month-year hour-minute followed by the type name in parentheses. Each
        ' part gets two-digit padding, so day 5 becomes "05", while the year keeps all four
        ' digits. The type name comes from the TUR of row handle 0, whether or not that row is
        ' selected. A code with no mapped name gives "()".
        SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (" & faturakaydetadibul(GridView1.GetRowCellValue(0, "TUR")) & ")"

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' xmladi holds the chosen full path.
        pathstring = IO.Path.GetDirectoryName(xmladi)
        Try
            ' Storing the folder lets the next save start there. A failed write is ignored, and
            ' the next run falls back as described above.
            IO.File.WriteAllText(Application.StartupPath & "\liste\ralvilorfatsavepath.xml", IO.Path.GetDirectoryName(SaveFileDialog1.FileName), System.Text.Encoding.Default)
        Catch
        End Try

        ' Both values are assigned before progresAc is called, so they are already set when it
        ' runs.
        yuklemeiptal = False

        progresformu.yer = "ralvilorxmlyaz"
        progresAc()

    End Sub

    ''' <summary>
    ''' Turns a TUR code into a Turkish invoice type name for the suggested file name. Only the
    ''' listed codes (1 to 10, 12 to 14, 21 and 26) get a name. Any other code, including "11" or an
    ''' empty value, returns an empty string.
    ''' </summary>
    Function faturakaydetadibul(deger As String) As String

        Dim GelenFaturaTuru As String = ""
        If deger = "1" Then GelenFaturaTuru = "Satınalma faturası"    'purchas_invoice
        If deger = "2" Then GelenFaturaTuru = "Parakende satış iade faturası"  'retail_sales_return_invoice
        If deger = "3" Then GelenFaturaTuru = "Toptan satış iade faturası"   'wholesale_sales_return_invoice
        If deger = "4" Then GelenFaturaTuru = "Alınan hizmet faturası"    'received_service_invoice
        If deger = "5" Then GelenFaturaTuru = "Alınan proforma fatura"    'received_proforma_invoice
        If deger = "6" Then GelenFaturaTuru = "Satınalma iade faturası"   'purchase_return_invoice
        If deger = "7" Then GelenFaturaTuru = "Parakende satış faturası"   'retail_sales_invoice
        If deger = "8" Then GelenFaturaTuru = "Toptan satış faturası"    'wholesale_sales_invoice
        If deger = "9" Then GelenFaturaTuru = "Verilen hizmet faturası"   'servis_invoice
        If deger = "10" Then GelenFaturaTuru = "Verilen proforma fatura"  'servis_proforma_invoice
        If deger = "12" Then GelenFaturaTuru = "Satınalma vade farkı faturası"  'purchase_vade_farki
        If deger = "13" Then GelenFaturaTuru = "Satınalma fiyat farkı faturası" 'purchase_fiyat_farki
        If deger = "14" Then GelenFaturaTuru = "Satış fiyat farkı faturası"    'sales_fiyat_farki
        If deger = "21" Then GelenFaturaTuru = "Varlık satınalma faturası"    'purchase_fixed_value_invoice
        If deger = "26" Then GelenFaturaTuru = "Müstahsil makbuzu"

        Return GelenFaturaTuru

    End Function

End Class
