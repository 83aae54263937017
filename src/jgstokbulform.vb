' This search dialog turns the typed text into a filter on code, description or group code and
' stores it in stokbulquery. It sets stokaramatamam so the caller can tell a confirmed search from
' a cancel.
Imports DevExpress.XtraEditors
Imports SOLRETOR.degiskenler
Public Class jgstokbulform
    Private Sub jgstokbulform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter Then tamam()
    End Sub
    Private Sub jgstokbulform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This flag is reset on each open, so closing by Escape or the close button reports that
        ' no search was made.
        stokaramatamam = False
        tex.Focus()
    End Sub
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Close()
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        tamam()
    End Sub
    Sub tamam()
        Dim cekilen As String = ""
        ' Single quotes are doubled, so typing a'b yields '%a''b%' inside the literal.
        Dim aranan As String = Replace(tex.Text, "'", "''")
        ' Empty text leaves the filter empty, which means no restriction.
        If tex.Text <> "" Then cekilen = "KODU LIKE '%" & aranan & "%' OR ACK LIKE '%" & aranan & "%' OR GRUPKOD LIKE '%" & aranan & "%'"
        stokbulquery = cekilen
        stokaramatamam = True
        Close()
    End Sub
End Class
