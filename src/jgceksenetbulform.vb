Public Class jgceksenetbulform
    Private Sub jgceksenetbulform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Enter Then tamam()
    End Sub

    Private Sub jgceksenetbulform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset on load so that closing with Escape or Kapat leaves it False.
        ceksenetaramatamam = False
        tex.Focus()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        tamam()
    End Sub

    Sub tamam()
        Dim qr As String = ""
        ' Single quotes are doubled so the text stays inside the SQL string literal.
        Dim aranan As String = tex.Text.Replace("'", "''")
        ' Begins with " AND" so it can be appended to the Op_Status filter on FIBOChqPrnRoll: account
        ' code, bank account code or roll number. Empty text gives an empty filter.
        If tex.Text <> "" Then qr = " AND (CardRefCode LIKE '%" & aranan & "%' OR BankAccRefCode LIKE '%" & aranan & "%' OR FNumbervalue LIKE '%" & aranan & "%')"
        ceksenetbulquery = qr
        ' Tells the caller the filter was confirmed.
        ceksenetaramatamam = True
        Me.Close()
    End Sub

    Private Sub tex_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tex.EditValueChanged

    End Sub
End Class
