' Loads an XML file of invoice-like records, builds one ARP account record per child of the root
' element, and lists them in a grid. Records that CariKod reports as already existing are left
' out. The user can select or clear rows, and the save button writes the manager's records to an
' XML file after copying the grid's SELECTED flags back into it. Saving does nothing until a file
' has been loaded, because the manager is created only by Oku.
Imports SOLRETOR.Transfer.CurrentAccount
Imports System.Xml.Linq
Imports SOLRETOR.LOGOEslestirme
Imports DevExpress.XtraEditors

Public Class DRAVIRIOCari
    Private manager As ARPManager
    ''' <summary>
    ''' Re-entrancy guard for GridView1_CellValueChanged. It is set while that handler writes to
    ''' another cell, which raises the event again.
    ''' </summary>
    Private cellValueChangeHande As Boolean = False

    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        Dim dialog As New OpenFileDialog()
        dialog.Filter = "XML Dosyaları |*.xml"
        If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Oku(dialog.FileName)
        End If

    End Sub

    Private Sub Oku(uri As String)
        Dim doc As XDocument

        doc = XDocument.Load(uri)
        ' A fresh manager on each load discards any earlier list, and the grid is rebound to it at
        ' the end.
        manager = New ARPManager()

        ' CariKod is built from the part of firma before the first hyphen.
        Dim cariKod As New CariKod(SOLRETORXmlReader.ConnectionString,
                                   firma.Split(CChar("-"))(0), "")


        For Each item As XElement In doc.Root.Elements()
            Dim cari As New ARP()

            cari.ACCOUNT_TYPE = 3
            ' Index 1 is the second matching EF_PARTY element. If that element or a child is
            ' missing, the access throws and GetValue tries the next prefix.
            cari.TITLE = GetValue(Function(x) item.Elements($"{x}-EF_PARTY")(1).Element("PARTYNAME").Value)
            ' Takes the first header note whose VALUE contains either address label, then the text
            ' after its first "]". For example, "[Fatura Adresi]X Sok." gives "X Sok.". If there
            ' is no "]", the index fails and GetValue falls back.
            cari.ADDRESS1 = GetValue(Function(x) item.Elements($"{x}-EF_HEADERNOTE").
                                                        Where(Function(y) y.Element("VALUE").Value.Contains("Fatura Adresi") Or
                                                                           y.Element("VALUE").Value.Contains("Müşteri Adresi")).
                                                        First().Element("VALUE").Value.Split("]")(1))
            cari.COUNTRY = GetValue(Function(x) item.Elements($"{x}-EF_PARTY")(1).Element("COUNTRYNAME").Value)
            cari.CITY = GetValue(Function(x) item.Elements($"{x}-EF_PARTY")(1).Element("CITYNAME").Value)
            cari.TELEPHONE1 = GetValue(Function(x) item.Elements($"{x}-EF_PARTY")(1).Element($"{x}-EF_CONTACT").Element("TELEPHONE").Value)
            cari.E_MAIL = GetValue(Function(x) item.Elements($"{x}-EF_PARTY")(1).Element($"{x}-EF_CONTACT").Element("ELECTRONICMAIL").Value)
            ' Overwrites the country read from the file a few lines above.
            cari.COUNTRY = "TÜRKİYE"
            cari.COUNTRY_CODE = "TR"

            cari.SELECTED = True

            Dim vknTckn As String = ""

            vknTckn = GetValue(Function(x) item.Elements($"{x}-EF_PARTY")(1).Element($"{x}-EF_PARTYID").Element("VALUE").Value)

            ' An 11-character ID becomes the TC number and a 10-character one the tax ID. Either
            ' one becomes the account code. Any other length leaves both fields and the code
            ' unset.
            If vknTckn.Length = 11 Then
                cari.TCKNO = vknTckn
                cari.CODE = cari.TCKNO
            ElseIf vknTckn.Length = 10 Then
                cari.TAX_ID = vknTckn
                ' The tax office is upper-cased with its parentheses removed, so "(KADIKÖY)"
                ' becomes "KADIKÖY".
                cari.TAX_OFFICE = GetValue(Function(x) item.Elements($"{x}-EF_PARTY")(1).Element("PARTYTAXSCHEME").Value).ToUpper().Replace("(", "").Replace(")", "")
                cari.CODE = cari.TAX_ID
            End If

            ' Existing accounts are skipped before they are added to the manager.
            If cariKod.CariVarMi(cari.TCKNO, cari.TAX_ID) = True Then
                Continue For
            End If

            cari.TITLE = cari.TITLE.ToUpper()

            manager.Add(cari)
        Next

        GridControl1.DataSource = manager.ConvertToDataTable()

    End Sub

    ''' <summary>
    ''' Invokes the selector with the prefix "_-ISISTR_" and then "_-FO_", so names resolve to forms
    ''' like "_-ISISTR_-EF_PARTY". The first call that does not throw wins. If both throw, the
    ''' result is an empty string.
    ''' </summary>
    Private Function GetValue(f As Func(Of String, String)) As String
        Try
            Dim tx As String = "_-ISISTR_"
            Return f.Invoke(tx)
        Catch
        End Try

        Try
            Dim tx As String = "_-FO_"
            Return f.Invoke(tx)
        Catch
        End Try

        Return ""

    End Function

    Private Sub BarLargeButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        If manager Is Nothing Then
            Return
        End If

        Dim saveFileDialog As SaveFileDialog = New SaveFileDialog()
        saveFileDialog.Filter = "XML | *.xml"

        If saveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Commits an in-progress cell edit so a just-toggled checkbox reaches the DataTable
            ' before SetSelected reads it.
            GridView1.CloseEditor()
            GridView1.UpdateCurrentRow()

            manager.SetSelected(CType(GridControl1.DataSource, DataTable))

            Try
                manager.SaveAsXML(saveFileDialog.FileName)
                XtraMessageBox.Show("Kayıt işlemi tamamlandı.", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try


        End If

    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim rowCount As Integer

        rowCount = GridView1.DataRowCount

        ' Marks every data row as selected, writing only to rows that are not already selected.
        For rowIndex As Integer = 0 To rowCount - 1

            ' The cell value is an Object and is converted to Boolean here.
            If GridView1.GetRowCellValue(rowIndex, "SELECTED") Then
                Continue For
            End If

            GridView1.SetRowCellValue(rowIndex, "SELECTED", True)

        Next
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim rowCount As Integer

        rowCount = GridView1.DataRowCount

        ' Clears the selection on every data row that is currently selected.
        For rowIndex As Integer = 0 To rowCount - 1

            If Not GridView1.GetRowCellValue(rowIndex, "SELECTED") Then
                Continue For
            End If

            GridView1.SetRowCellValue(rowIndex, "SELECTED", False)

        Next
    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' Converts the row's click location to screen coordinates so the popup menu opens at
            ' the pointer.
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub GridView1_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles GridView1.ValidateRow
    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        'Cari karta toplu aktarma sırasında vkn ve tckn birlikte yollandığı için, kullanıcının birini değiştirdiğinde diğerini silmek için eklendi.

        If cellValueChangeHande = True Then
            Return
        End If

        ' Setting the flag first stops the nested CellValueChanged raised by SetRowCellValue from
        ' clearing the field the user just edited.
        cellValueChangeHande = True

        If e.Column.FieldName = "TCKNO" Then
            GridView1.SetRowCellValue(e.RowHandle, "TAX_ID", "")
        ElseIf e.Column.FieldName = "TAX_ID" Then
            GridView1.SetRowCellValue(e.RowHandle, "TCKNO", "")
        End If

        cellValueChangeHande = False
    End Sub
End Class
