' Handles the invoice-transfer list's menu commands: exporting the grid to a file, print preview,
' deleting rows, setting the SEC selection flag on rows, and starting the XML save. Every handler
' except the selection ones first checks that the grid has rows. The selection handlers write the
' strings "1" or "0" into each row's SEC cell and then call aktarilankontrol, which clears SEC
' again on rows whose VAR is "1" whenever lgvarsec is "1". The XML save first checks its inputs,
' asks for a target path and remembers its folder, then hands off to progresAc.
Imports System.IO
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Xml
Imports DevExpress.XtraBars
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.Utils.Menu
Imports System.Text

Partial Public Class jgfaturaaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each export menu passes a numeric format code to listekaydet. The text menu passes 3 and the
    ''' html menu passes 4, so the handler order here does not follow the code numbers.
    ''' </summary>
    Private Sub exelkaydetmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles exelkaydetmenu.ItemClick
        listekaydet(1)
    End Sub

    Private Sub pdfkaydetmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles pdfkaydetmenu.ItemClick
        listekaydet(2)
    End Sub

    Private Sub htmlkaydetmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles htmlkaydetmenu.ItemClick
        listekaydet(4)
    End Sub

    Private Sub textkaydetmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles textkaydetmenu.ItemClick
        listekaydet(3)
    End Sub

    Private Sub rtfkatdetmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles rtfkatdetmenu.ItemClick
        listekaydet(5)
    End Sub
    ''' <summary>
    ''' Exports the grid to a file. tip selects the format: 1 xlsx, 2 pdf, 3 txt, 4 html, 5 rtf. Any
    ''' other code shows no dialog and writes nothing.
    ''' </summary>
    Sub listekaydet(tip)
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Clearing the name stops the dialog from offering the file name left over from the
            ' previous save.
            SaveFileDialog1.FileName = ""
            Dim da As Object
            ' tip is untyped, and the Integer codes passed by the handlers compare equal to these
            ' string literals through late-bound comparison. The blocks are separate Ifs, but only
            ' one of them can match.
            If tip = "1" Then
                SaveFileDialog1.Filter = "(*.xlsx)|*.xlsx"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Exel Olarak Kaydet"
                da = SaveFileDialog1.ShowDialog()
                ' Cancel leaves the whole method, so nothing is written.
                If da = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    ' With AutoWidth off, the export keeps the grid's own column widths instead of
                    ' fitting the columns to the page width.
                    GridView1.OptionsPrint.AutoWidth = False
                    GridView1.ExportToXlsx(SaveFileDialog1.FileName)
                End If

            End If
            If tip = "2" Then
                SaveFileDialog1.Filter = "(*.pdf)|*.pdf"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Pdf Olarak Kaydet"
                da = SaveFileDialog1.ShowDialog()
                If da = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    GridView1.OptionsPrint.AutoWidth = False
                    GridView1.ExportToPdf(SaveFileDialog1.FileName)
                End If

            End If
            If tip = "3" Then
                SaveFileDialog1.Filter = "(*.txt)|*.txt"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Text Olarak Kaydet"
                da = SaveFileDialog1.ShowDialog()
                If da = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    GridView1.OptionsPrint.AutoWidth = False
                    GridView1.ExportToText(SaveFileDialog1.FileName)
                End If

            End If
            If tip = "4" Then
                SaveFileDialog1.Filter = "(*.html)|*.html"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Html Olarak Kaydet"
                da = SaveFileDialog1.ShowDialog()
                If da = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    GridView1.OptionsPrint.AutoWidth = False
                    Dim html = New HtmlExportOptions()
                    ' The images are written into the HTML file itself instead of into separate
                    ' files next to it.
                    html.EmbedImagesInHTML = True
                    GridView1.ExportToHtml(SaveFileDialog1.FileName, html)
                End If

            End If
            If tip = "5" Then
                SaveFileDialog1.Filter = "(*.rtf)|*.rtf"
                SaveFileDialog1.FilterIndex = 0
                SaveFileDialog1.Title = "Rtf Olarak Kaydet"
                da = SaveFileDialog1.ShowDialog()
                If da = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                Else
                    GridView1.OptionsPrint.AutoWidth = False
                    GridView1.ExportToRtf(SaveFileDialog1.FileName)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' This menu entry and BarLargeButtonItem9 below do the same thing: they show the preview only
    ''' when the list has rows.
    ''' </summary>
    Private Sub listeyazmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles listeyazmenu.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            GridView1.ShowPrintPreview()
        End If
    End Sub

    Private Sub BarLargeButtonItem9_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem9.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            GridView1.ShowPrintPreview()
        End If
    End Sub

    Private Sub BarLargeButtonItem6_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem6.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' This delete asks for confirmation. silmenu further down deletes the same rows
            ' without asking.
            Dim sil = XtraMessageBox.Show("Seçilen Kayıtları Silmek İstediğinize Eminmisiniz", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If sil = Windows.Forms.DialogResult.Yes Then
                ' This removes the rows highlighted in the grid, not the rows whose SEC flag is
                ' "1".
                GridView1.DeleteSelectedRows()
                GridView1.RefreshData()
            End If
        End If
    End Sub

    Private Sub secmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles secmenu.ItemClick
        ' SEC holds the string "1", not a Boolean. aktarilankontrol may clear it again straight
        ' away.
        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "1")
        aktarilankontrol()

    End Sub

    Private Sub tumunusecmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tumunusecmenu.ItemClick
        For i = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "1")
        Next
        GridView1.RefreshData()
        aktarilankontrol()
    End Sub

    Private Sub efaturaolansecmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles efaturaolansecmenu.ItemClick
        For i = 0 To GridView1.RowCount - 1
            ' Rows that do not match are cleared on purpose, so the result replaces any earlier
            ' selection instead of adding to it.
            If GridView1.GetRowCellValue(i, "EFAT") = "1" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If

        Next
        GridView1.RefreshData()
        aktarilankontrol()
    End Sub

    Private Sub efaturaolmayansecmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles efaturaolmayansecmenu.ItemClick
        For i = 0 To GridView1.RowCount - 1
            ' Rows with EFAT "0" or an empty string count as non-e-invoice rows. Every other value
            ' clears SEC.
            If GridView1.GetRowCellValue(i, "EFAT") = "0" Or GridView1.GetRowCellValue(i, "EFAT") = "" Then
                GridView1.SetRowCellValue(i, "SEC", "1")
            Else
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If


        Next
        GridView1.RefreshData()
        aktarilankontrol()
    End Sub

    Private Sub seckaldirmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles seckaldirmenu.ItemClick

        GridView1.SetRowCellValue(GridView1.FocusedRowHandle, "SEC", "0")

        aktarilankontrol()
    End Sub

    Private Sub tumseckaldirmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles tumseckaldirmenu.ItemClick
        ' aktarilankontrol is not called here because it can only clear flags, and every flag is
        ' already "0".
        For i = 0 To GridView1.RowCount - 1
            GridView1.SetRowCellValue(i, "SEC", "0")
        Next
        GridView1.RefreshData()
    End Sub
    ''' <summary>
    ''' Clears SEC on every row whose VAR is "1", but only while lgvarsec is "1". Otherwise it
    ''' changes nothing and only refreshes the grid. Every selection handler calls it last, so those
    ''' rows cannot stay selected.
    ''' </summary>
    Sub aktarilankontrol()
        For i = 0 To GridView1.RowCount - 1
            If lgvarsec = "1" And GridView1.GetRowCellValue(i, "VAR") = "1" Then
                GridView1.SetRowCellValue(i, "SEC", "0")
            End If
        Next
        GridView1.RefreshData()
    End Sub

    Private Sub silmenu_ItemClick(sender As Object, e As ItemClickEventArgs) Handles silmenu.ItemClick
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            GridView1.DeleteSelectedRows()
            GridView1.RefreshData()
        End If

    End Sub

    Private Sub xmlkaydetbuton_ItemClick(sender As Object, e As ItemClickEventArgs) Handles xmlkaydetbuton.ItemClick
        xmlkaydetme()
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        xmlkaydetme()
    End Sub
    ''' <summary>
    ''' Checks the state before an XML save, takes the output path from the user, and then starts
    ''' progresAc. It stops with a message if faturaxmlyolu is empty, if the grid has no data rows,
    ''' or if no row has SEC "1".
    ''' </summary>
    Sub xmlkaydetme()
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If GridView1.DataRowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim secili As Integer
        secili = 0
        ' The loop does not stop at the first hit. All it needs to know is whether at least one
        ' row is flagged.
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                secili = 1
            End If
        Next
        If secili = 0 Then
            XtraMessageBox.Show("Listeden Seçim Yapılmadı." & vbCrLf & "Listenin Başındaki Kutucuklardan Seçim Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim yolacik As String
        yolacik = ""
        Try
            ' The folder used last time is read from liste\fatsavepath.xml under the startup
            ' folder. If the file is missing or unreadable, the error is swallowed and the dialog
            ' opens at its default folder.
            yolacik = File.ReadAllText(Application.StartupPath & "\liste\fatsavepath.xml", Encoding.Default)
            SaveFileDialog1.InitialDirectory = yolacik
        Catch

        End Try

        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.Filter = "Xml Dosyaları (*.xml)|*.xml"
        ' The suggested name has the form DD-MM-YYYY HH-mm (type name). The type name comes from
        ' the first row's TUR. For example, TUR "8" gives "(Toptan satış faturası)". Format with
        ' "00" still prints all four digits of the year.
        SaveFileDialog1.FileName = Format(Now.Day, "00") & "-" & Format(Now.Month, "00") & "-" & Format(Now.Year, "00") & " " & Format(Now.Hour, "00") & "-" & Format(Now.Minute, "00") & " (" & faturakaydetadibul(GridView1.GetRowCellValue(0, "TUR")) & ")"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen path is kept in xmladi before progresAc is called.
            xmladi = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        yolacik = Path.GetDirectoryName(SaveFileDialog1.FileName)
        Try
            ' The chosen folder is saved so that the next save opens there. If the write fails, it
            ' is ignored and the save still goes ahead.
            File.WriteAllText(Application.StartupPath & "\liste\fatsavepath.xml", Path.GetDirectoryName(SaveFileDialog1.FileName), Encoding.Default)
        Catch

        End Try

        ' yuklemeiptal is reset and the progress form's yer is set to "xmlyaz" before progresAc
        ' runs.
        yuklemeiptal = False
        My.Forms.progresformu.yer = "xmlyaz"
        progresAc()

    End Sub
    ''' <summary>
    ''' Maps an invoice type code, given as text, to a display name used in the suggested file name.
    ''' Codes that are not listed, such as "11", or an empty value fall through to an empty string.
    ''' </summary>
    Function faturakaydetadibul(deger As String) As String
        Dim sonuc As String
        sonuc = ""
        If deger = "1" Then
            sonuc = "Satınalma faturası"
        ElseIf deger = "2" Then
            sonuc = "Parakende satış iade faturası"
        ElseIf deger = "3" Then
            sonuc = "Toptan satış iade faturası"
        ElseIf deger = "4" Then
            sonuc = "Alınan hizmet faturası"
        ElseIf deger = "5" Then
            sonuc = "Alınan proforma fatura"
        ElseIf deger = "6" Then
            sonuc = "Satınalma iade faturası"
        ElseIf deger = "7" Then
            sonuc = "Parakende satış faturası"
        ElseIf deger = "8" Then
            sonuc = "Toptan satış faturası"
        ElseIf deger = "9" Then
            sonuc = "Verilen hizmet faturası"
        ElseIf deger = "10" Then
            sonuc = "Verilen proforma fatura"
        ElseIf deger = "12" Then
            sonuc = "Satınalma vade farkı faturası"
        ElseIf deger = "13" Then
            sonuc = "Satınalma fiyat farkı faturası"
        ElseIf deger = "14" Then
            sonuc = "Satış fiyat farkı faturası"
        ElseIf deger = "21" Then
            sonuc = "Varlık satınalma faturası"
        ElseIf deger = "26" Then
            sonuc = "Müstahsil makbuzu"
        End If
        ' An empty result leaves the file name ending in empty parentheses "()".
        Return sonuc
    End Function

End Class
