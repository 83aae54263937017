''' <summary>
''' Lists the third field of each entry from four shared lists, one list per tab page, and closes on
''' Escape or a button; pages whose memo stays empty are hidden.
''' </summary>
Public Class jgceksenethatalariform
    Private Sub jgceksenethatalariform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub jgceksenethatalariform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim kk As Integer
        For kk = 0 To CEKSENETCARIHATALIST.Count - 1
            ' Splitting on "<1>" and taking index 2 shows the third field, so "a<1>b<1>c" shows
            ' "c".
            MemoEdit1.Text &= Split(CEKSENETCARIHATALIST(kk), "<1>")(2) & vbNewLine
        Next
        For kk = 0 To CEKSENETISYERIHATALIST.Count - 1
            MemoEdit2.Text &= Split(CEKSENETISYERIHATALIST(kk), "<1>")(2) & vbNewLine
        Next
        For kk = 0 To CEKSENETSATELHATALIST.Count - 1
            MemoEdit3.Text &= Split(CEKSENETSATELHATALIST(kk), "<1>")(2) & vbNewLine
        Next
        For kk = 0 To CEKSENETBANKAHATALIST.Count - 1
            MemoEdit4.Text &= Split(CEKSENETBANKAHATALIST(kk), "<1>")(2) & vbNewLine
        Next

        ' Every appended line ends in a newline, so a memo stays empty only when its list had no
        ' entries.
        If MemoEdit1.Text = "" Then XtraTabPage1.PageVisible = False
        If MemoEdit2.Text = "" Then XtraTabPage2.PageVisible = False
        If MemoEdit3.Text = "" Then XtraTabPage3.PageVisible = False
        If MemoEdit4.Text = "" Then XtraTabPage4.PageVisible = False
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
