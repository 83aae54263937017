' Loads an XML file through SOLRETORXmlReader into a header grid, shows the lines of the focused
' header in a second grid, and saves the header table back through the same reader. The reader
' field is set only when a file is opened, and line loading and saving both use it, so saving
' before any open just shows a message. Headers whose CariEslesme is not "VAR" and lines whose
' EXIST_IN_LOGO is false are drawn red and italic, and a header marked "YOK" cannot stay checked.
' The settings file is checked when the form loads, and the settings dialog can be opened at any
' time.
Imports SOLRETORLogo.UIColor
Imports System.Linq.Expressions
Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Namespace CsWinFormsBlackApp
Public Class DRAVIRIOForm

    ''' <summary>
    ''' Stays Nothing until a file is opened; FocusedRowChanged depends on it, and the save button
    ''' checks it first.
    ''' </summary>
    Dim reader As SOLRETORXmlReader

    ''' <summary>
    ''' Each italic font is created on the first styled cell and reused afterwards, so the style
    ''' events do not make a new Font for every cell.
    ''' </summary>
    Private italicHeaderFont As Font
    Private italicLineFont As Font

    Private Sub BarLargeButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick

        Dim openss As New System.Windows.Forms.OpenFileDialog()

        openss.Filter = "XML | *.xml"

        If openss.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Replaces any earlier reader, so both grids are rebound to the newly opened file.
            reader = New SOLRETORXmlReader(openss.FileName)

            GridControl1.DataSource = reader.GetHeaderDataTable

            GridView1.ExpandAllGroups()
            If Not GridView1.RowCount.Equals(0) Then

                ' With grouping, the first selected handle can be a negative group row handle; it
                ' is mapped to a data row handle so that GetDataRow returns a row that has an Id.
                Dim selectedIndex As Integer = GridView1.GetSelectedRows(0)
                If selectedIndex < 0 Then
                    selectedIndex = GridView1.GetDataRowHandleByGroupRowHandle(selectedIndex)
                End If
                Dim docId As Integer = GridView1.GetDataRow(selectedIndex).Item("Id")

                GridControl2.DataSource = reader.GetLinesDataTable(docId)

            End If

            ' Calls the select-all handler directly with empty arguments, so loaded headers start
            ' checked; the CellValueChanged rule then unchecks those marked "YOK".
            Me.BarButtonItem1_ItemClick(Nothing, Nothing)

        End If

    End Sub

    Private Sub GridView1_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged

        ' Any failure, such as no reader yet or a handle with no data row, is swallowed and the
        ' line grid keeps what it showed before.
        Try

            Dim rowhandle As Integer = e.FocusedRowHandle
            Dim docid As Integer = GridView1.GetDataRow(rowhandle).Item("ID")

            GridControl2.DataSource = reader.GetLinesDataTable(docid)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub BarLargeButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick

        If Not reader Is Nothing Then

            ' Commits a pending checkbox edit so the SELECTED values read by TevkifatliFaturaVarMi
            ' and passed to the save match what the user sees.
            GridView1.CloseEditor()
            GridView1.UpdateCurrentRow()

            ' If a checked row has TEVKIFAT set, the user must answer Yes; any other answer leaves
            ' before anything is saved.
            If TevkifatliFaturaVarMi() Then

                If Not XtraMessageBox.Show("Seçimler arasında 'Tevkifat Uygulanmış' fatura(lar) bulunmaktadır." & Environment.NewLine & "Bu işlemin kontolü size aittir." & Environment.NewLine & "Bu sorumluluğu kabul ediyor musunuz?", "Dikkat", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If

            End If

            ' The whole bound table is passed; which rows get written is decided inside the
            ' reader.
            reader.SaveAsXML(GridControl1.DataSource)

        Else

            MsgBox("Açık XML bulunamadı!")

        End If

    End Sub

    Private Sub BarLargeButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem3.ItemClick

        Dim f As New DRAVIRIOAyarlar

        f.ShowDialog()

    End Sub

    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The click location is relative to the grid, so it is converted to screen coordinates
            ' before the popup is shown.
            Me.PopupMenu1.ShowPopup(
            Me.GridControl1.PointToScreen(e.Location))
        End If

    End Sub

    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick

        Dim n As Integer = Me.GridView1.RowCount
        For i As Integer = 0 To n Step 1
            ' Writing through the view, not the table, lets the "YOK" rule in CellValueChanged
            ' react to each row.
            Me.GridView1.SetRowCellValue(i, "SELECTED", True)
        Next

    End Sub

    Private Sub BarButtonItem2_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick

        Dim n As Integer = Me.GridView1.RowCount
        For i As Integer = 0 To n Step 1
            Me.GridView1.SetRowCellValue(i, "SELECTED", False)
        Next

    End Sub

    Private Sub BarButtonItem3_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick

        ' The first selected row's Modul is the key; a negative handle (a group row or no
        ' selection) ends the handler.
        Dim rowhandle As Integer = Me.GridView1.GetSelectedRows(0)
        If rowhandle < 0 Then Exit Sub
        Dim rowval As String = Me.GridView1.GetRowCellValue(rowhandle, "Modul").ToString

        Dim n As Integer = Me.GridView1.RowCount - GridView1.GroupCount
        For i As Integer = 0 To n Step 1
            Dim m = Me.GridView1.GetRowCellValue(i, "Modul")
            ' Rows with no Modul value are skipped, so ToString is never called on Nothing.
            If m Is Nothing Then
                Continue For
            End If
            ' Values are compared as strings; matching rows are only ever checked, never
            ' unchecked.
            If m.ToString = rowval Then
                Me.GridView1.SetRowCellValue(i, "SELECTED", True)
            End If
        Next

    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        CheckIni()

    End Sub

    Private Sub CheckIni()

        ' Only checks that ISISconf.ini exists next to the executable; its contents are not
        ' checked.
        If Not File.Exists(Windows.Forms.Application.StartupPath & "\ISISconf.ini") Then

            XtraMessageBox.Show("DRAVIRIO Ayarlar dosyası bulunamadı! Ayarları kaydetmelisiniz.", "Dikkat!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Dim f As New DRAVIRIOAyarlar
            f.ShowDialog()

        End If

    End Sub

    Private Sub GridView1_RowCellStyle(ByVal sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView1.RowCellStyle

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' Any value other than "VAR", including "YOK" or an empty string, gets the red italic
        ' style.
        Dim THISROW As String = View.GetRowCellValue(e.RowHandle, "CariEslesme").ToString

        If THISROW <> "VAR" Then

            e.Appearance.ForeColor = Color.Red
            If italicHeaderFont Is Nothing Then
                italicHeaderFont = New Font(e.Appearance.Font, FontStyle.Italic)
            End If
            e.Appearance.Font = italicHeaderFont

        End If

    End Sub

    Private Sub GridView2_RowCellStyle(ByVal sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles GridView2.RowCellStyle

        Dim THISROW As Boolean = GridView2.GetRowCellValue(e.RowHandle, "EXIST_IN_LOGO")

        If THISROW = False Then

            e.Appearance.ForeColor = Color.Red
            If italicLineFont Is Nothing Then
                italicLineFont = New Font(e.Appearance.Font, FontStyle.Italic)
            End If
            e.Appearance.Font = italicLineFont

        End If

    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged

        'Select doğrumu kontrol et
        If e.Column.FieldName = "SELECTED" Then

            ' Catches changes made in code, such as SetRowCellValue from the select buttons; a
            ' header marked "YOK" is set back to unchecked, and any other value may stay checked.
            Dim cariEsle = GridView1.GetRowCellValue(e.RowHandle, "CariEslesme")

            If cariEsle Is Nothing Then
                Exit Sub
            End If

            Dim checkVal = cariEsle.ToString

            If checkVal = "YOK" And CBool(e.Value) Then
                GridView1.SetRowCellValue(e.RowHandle, "SELECTED", False)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fires while the checkbox is still being edited; besides resetting the value, it closes the
    ''' editor and commits the row so the box visibly reverts.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging

        'Select doğrumu kontrol et
        If e.Column.FieldName = "SELECTED" Then

            Dim cariEsle = GridView1.GetRowCellValue(e.RowHandle, "CariEslesme")

            If cariEsle Is Nothing Then
                Exit Sub
            End If

            Dim checkVal = cariEsle.ToString

            If checkVal = "YOK" And CBool(e.Value) Then
                GridView1.SetRowCellValue(e.RowHandle, "SELECTED", False)
                Me.GridView1.CloseEditor()
                Me.GridView1.UpdateCurrentRow()
            End If

        End If

    End Sub

    Private Function TevkifatliFaturaVarMi() As Boolean
        ' Walks data rows 0 to DataRowCount-1 and returns at the first row whose SELECTED and
        ' TEVKIFAT are both true; for rows (True, False) and (True, True) it returns True at the
        ' second row, and with no such row it returns False.
        For satir As Int32 = 0 To Me.GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(satir, "SELECTED") And GridView1.GetRowCellValue(satir, "TEVKIFAT") Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
End Namespace
