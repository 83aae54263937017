' Loads the sutTesvik worksheet of a chosen .xls workbook through Jet OLE DB, wraps the rows in an
' XLSReader held in _reader, and binds the reader's table to the grid. Users tick the Aktar column
' per row; each change is passed to the reader through SetAktar, keyed by the Sira column. Rows
' with an empty ARP_CODE are shown in red and cannot be ticked. Export asks the reader for an XML
' document for the date in BarEditItem2 and saves it, and it does nothing until a workbook has
' been loaded.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Xml
Imports SOLRETOR
Imports System.Data.OleDb

Public Class PELRELIXMustahsilMakbuzu

#Region "Variables"
    ''' <summary>
    ''' Set only after a workbook is read successfully, and replaced by each later import; grid
    ''' edits and export both go through it.
    ''' </summary>
    Dim _reader As XLSReader
#End Region

#Region "Barmanager"
    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        Dim _openDialog As New OpenFileDialog
        _openDialog.Filter = "Excel Dosyası |*.xls"
        If _openDialog.ShowDialog = DialogResult.OK Then

            Try

                Dim connStr As String = String.Format("Provider=Microsoft.Jet.OleDb.4.0;Data Source={0};Extended Properties=Excel 8.0;", _openDialog.FileName)

                Using conn As OleDbConnection = New OleDbConnection(connStr)
                    conn.Open()

                    Using com As OleDbCommand = New OleDbCommand
                        com.Connection = conn
                        ' The $ suffix addresses the whole worksheet, so a workbook without a
                        ' sheet named sutTesvik throws and ends in the Catch below.
                        com.CommandText = "SELECT * FROM [sutTesvik$]"

                        Using da As OleDbDataAdapter = New OleDbDataAdapter(com)
                            Dim dt As DataTable = New DataTable
                            da.Fill(dt)

                            ' The grid is bound to the reader's table rather than dt; for example,
                            ' three rows without a cari code produce a notice starting "3 adet".
                            _reader = New XLSReader(dt)
                            GridControl1.DataSource = _reader.GetDataTable

                            If _reader.NotAllowedRowsCount > 0 Then
                                XtraMessageBox.Show(_reader.NotAllowedRowsCount.ToString & " adet Cari Kodu olmayan satır bulunmaktadır." & Environment.NewLine & "Bu satırlar aktarılamayacaktır.", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If


                        End Using
                    End Using
                End Using

            Catch ex As Exception
                ' If the failure comes before the reader is built, _reader keeps the previously
                ' loaded workbook.
                XtraMessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    Private Sub BarLargeButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        Dim frm As OBVAVOAyarlar = New OBVAVOAyarlar
        frm.ShowDialog()
    End Sub
    Private Sub BarLargeButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem3.ItemClick
        ' Commits any open cell edit, so the last tick reaches the reader through CellValueChanged
        ' before the XML is built.
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()

        If _reader Is Nothing Then Return

        Dim xml As XDocument

        Dim _saveDialog As New SaveFileDialog
        _saveDialog.Filter = "XML Dosyası |*.xml"
        If _saveDialog.ShowDialog = DialogResult.OK Then
            ' CDate throws if the date editor is empty or holds a value that cannot be converted;
            ' Load fills it with the current date.
            xml = _reader.GetXML(CDate(BarEditItem2.EditValue))

            xml.Save(_saveDialog.FileName)

            XtraMessageBox.Show("Dosya kaydedildi.", "Başarılı", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "Gridview"
    Private Sub GridView1_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        If e.Column.FieldName = "Aktar" Then
            ' A tick on a row without a cari code is reverted to False, and the reader is not told
            ' of the tick.
            If e.Value And GridView1.GetRowCellValue(e.RowHandle, "ARP_CODE") = "" Then
                GridView1.SetRowCellValue(e.RowHandle, "Aktar", False)
                XtraMessageBox.Show("Bu satırda Cari Kod olmadığı için aktarım yapılamaz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else

                ' Rows are matched in the reader by the Sira value, not by grid row handle, so
                ' sorting the grid does not misalign them.
                _reader.SetAktar(e.Value, CInt(GridView1.GetRowCellValue(e.RowHandle, "Sira")))
            End If


        End If
    End Sub

    Private Sub PELRELIXMustahsilMakbuzu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BarEditItem2.EditValue = Date.Now
    End Sub


    Private Sub GridView1_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles GridView1.RowStyle
        If GridView1.GetRowCellValue(e.RowHandle, "ARP_CODE") = "" Then
            e.Appearance.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' On a row without a cari code, the edit is committed at once, so the check in
    ''' CellValueChanged runs and reverts it.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        If GridView1.GetRowCellValue(e.RowHandle, "ARP_CODE") = "" Then
            GridView1.CloseEditor()
            GridView1.UpdateCurrentRow()
        End If
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' Loops over the grid's data row handles and ticks only rows that have a cari code; each
        ' SetRowCellValue goes through CellValueChanged to the reader.
        For i As Integer = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(i, "ARP_CODE") <> "" Then
                GridView1.SetRowCellValue(i, "Aktar", True)
            End If
        Next
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        For i As Integer = 0 To GridView1.DataRowCount - 1
            GridView1.SetRowCellValue(i, "Aktar", False)
        Next
    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As RowClickEventArgs) Handles GridView1.RowClick
        If e.Button = MouseButtons.Right Then
            ' e.Location is relative to the grid, so it is converted to screen coordinates for the
            ' popup.
            PopupMenu1.ShowPopup((GridControl1).PointToScreen(e.Location))
        End If
    End Sub
#End Region

End Class
