''' <summary>
''' Builds an extra SQL filter clause from the typed search text. Enter or SimpleButton1 turns text
''' t into " AND (CARIKODU LIKE '%t%' OR CARI ... OR FISNO ... OR NO ...)", with single quotes
''' doubled, stores it in ceksenetbulquery, sets ceksenetaramatamam True and closes. Empty text
''' gives an empty clause. Escape or SimpleButton4 closes the form with the flag left False, as
''' reset on load.
''' </summary>
Public Class voyageceksenetbulform
    Private Sub voyageceksenetbulform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Enter Then tamam()
    End Sub
    Private Sub voyageceksenetbulform_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ceksenetaramatamam = False
        tex.Focus()
    End Sub
    Private Sub SimpleButton4_Click(sender As Object, e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As System.EventArgs) Handles SimpleButton1.Click
        tamam()
    End Sub
    Sub tamam()
        Dim alfa As String = ""
        If tex.Text <> "" Then
            Dim aranan As String = tex.Text.Replace("'", "''")
            alfa = " AND (CARIKODU LIKE '%" + aranan + "%' OR CARI LIKE '%" + aranan + "%' OR FISNO LIKE '%" + aranan + "%' OR NO LIKE '%" + aranan + "%')"
        End If
        ceksenetbulquery = alfa
        ceksenetaramatamam = True
        Me.Close()
    End Sub

    Private Sub tex_EditValueChanged(sender As Object, e As System.EventArgs) Handles tex.EditValueChanged

    End Sub
End Class
