' Shows the messages from four error lists in four memo tabs, hiding any tab whose memo ends up
' empty; Escape or the button closes the form.
Imports DevExpress.XtraEditors

Public Class jgkasafishatalariform
    Private Sub jgkasafishatalariform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub jgkasafishatalariform_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Each entry must contain at least two "<1>" separators, and only the third field is
        ' appended with a line break, so "x<1>y<1>Bad total" adds "Bad total".
        For i As Integer = 0 To KASAFISCARIHATALIST.Count - 1

            MemoEdit1.Text = MemoEdit1.Text & Split(KASAFISCARIHATALIST(i), "<1>")(2) & vbNewLine
        Next
        For i As Integer = 0 To KASAFISISYERIHATALIST.Count - 1

            MemoEdit2.Text = MemoEdit2.Text & Split(KASAFISISYERIHATALIST(i), "<1>")(2) & vbNewLine
        Next
        For i As Integer = 0 To KASAFISSATELHATALIST.Count - 1

            MemoEdit3.Text = MemoEdit3.Text & Split(KASAFISSATELHATALIST(i), "<1>")(2) & vbNewLine
        Next
        For i As Integer = 0 To KASAFISKASAHATALIST.Count - 1

            MemoEdit4.Text = MemoEdit4.Text & Split(KASAFISKASAHATALIST(i), "<1>")(2) & vbNewLine
        Next

        ' These checks run after all memos are filled. A memo is empty only when its list had no
        ' entries, because every entry adds a line break.
        If MemoEdit1.Text = "" Then
            XtraTabPage1.PageVisible = False
        End If

        If MemoEdit2.Text = "" Then
            XtraTabPage2.PageVisible = False
        End If
        If MemoEdit3.Text = "" Then
            XtraTabPage3.PageVisible = False
        End If
        If MemoEdit4.Text = "" Then
            XtraTabPage4.PageVisible = False
        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
