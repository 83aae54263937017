' Shows the collected stock error messages. Material errors go to the first memo box, and the two
' unit-related lists fill the second.
Imports SOLRETOR.degiskenler
Public Class jgstokhatalariform
    Private Sub jgstokhatalariform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub jgstokhatalariform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For X As Integer = 0 To STOKMLZHATALIST.Count - 1
            ' Each entry is split on "<1>" and only the third piece is shown, so every entry must
            ' hold at least two such markers.
            MemoEdit1.Text += Split(STOKMLZHATALIST(X), "<1>")(2) & vbNewLine
        Next
        For X As Integer = 0 To STOKBIRIMSETHATALIST.Count - 1
            MemoEdit2.Text += Split(STOKBIRIMSETHATALIST(X), "<1>")(2) & vbNewLine
        Next
        For X As Integer = 0 To STOKBIRIMHATALIST.Count - 1
            MemoEdit2.Text += Split(STOKBIRIMHATALIST(X), "<1>")(2) & vbNewLine
        Next
    End Sub
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
