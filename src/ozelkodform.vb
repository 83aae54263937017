Imports DevExpress.XtraEditors

''' <summary>
''' Lists Logo's special codes (ozelyetkikodukodtip 6) or authorisation codes (7) and returns the
''' picked code in ozkodyetkikodusec; "" when closed without a choice.
''' </summary>
Public Class ozelkodform
    ''' <summary>
    ''' Enter picks the focused row just as SimpleButton1 does; Escape closes without a choice.
    ''' </summary>
    Private Sub ozelkodform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Enter Then sec()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        sec()
    End Sub

    Private Sub ozelkodform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ozkodyetkikodusec = ""
        Dim kodlar As New DataTable
        Try
            cmd.Connection = con
            ' CODETYPE 1 holds special codes and 2 authorisation codes.
            cmd.CommandText = "SELECT DISTINCT SPECODE,DEFINITION_ FROM " & sorgufirmalı & "_SPECODES WHERE CODETYPE=@CODETYPE ORDER BY SPECODE"
            cmd.Parameters.Clear()
            ' A kodtip of 7 asks for CODETYPE 2; any other value, 6 included, asks for 1.
            cmd.Parameters.AddWithValue("@CODETYPE", If(ozelyetkikodukodtip = 7, 2, 1))
            rs = cmd.ExecuteReader
            ' cmd is shared, so its parameters are cleared again as soon as the reader is open.
            cmd.Parameters.Clear()
            kodlar.Load(rs)
            rs.Close()
        Catch
            ' On error the reader is closed, and the grid below is still bound to whatever rows
            ' were loaded, if any.
            If rs IsNot Nothing Then rs.Close()
            XtraMessageBox.Show("Kodlar Yüklenirken Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        GridControl1.DataSource = kodlar
    End Sub

    Sub sec()
        ' A negative handle means no data row is focused, as in an empty list. The result then
        ' stays as set on load, and the form just closes.
        If GridView1.FocusedRowHandle >= 0 Then ozkodyetkikodusec = GridView1.GetFocusedRowCellValue("SPECODE").ToString
        Me.Close()
    End Sub
End Class
