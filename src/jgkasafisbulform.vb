Imports DevExpress.XtraEditors
Public Class jgkasafisbulform
    Private Sub jgkasafisbulform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
        If (e.KeyCode = Keys.Enter) Then
            tamam()
        End If
    End Sub
    Private Sub jgkasafisbulform_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Cleared on load so that closing with Escape or SimpleButton4 leaves the search marked as
        ' not confirmed.
        degiskenler.kasafisaramatamam = False
        Me.tex.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        tamam()
    End Sub
    Sub tamam()
        Dim text2 As String = ""
        If Me.tex.Text <> "" Then
            ' Doubling single quotes keeps the typed text inside the SQL string literal.
            Dim aranan As String = Replace(Me.tex.Text, "'", "''")
            ' Builds an extra filter that starts with AND, to be appended to an existing WHERE
            ' clause; typing 42 matches any row whose four columns contain "42".
            text2 = " AND (ARPRefCode LIKE '%" & aranan & "%' OR UNVAN LIKE '%" & aranan & "%' OR SalePersonRefCode LIKE '%" & aranan & "%' OR SlipRefvalue LIKE '%" & aranan & "%')"
        End If
        ' Empty input stores an empty filter, adding no condition.
        degiskenler.kasafisbulquery = text2
        ' Set after the filter is stored, marking the search as confirmed.
        degiskenler.kasafisaramatamam = True

        Me.Close()
    End Sub

    Private Sub tex_EditValueChanged(sender As Object, e As EventArgs) Handles tex.EditValueChanged

    End Sub
End Class
