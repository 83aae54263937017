''' <summary>
''' Loads two message lists into separate memo tabs, hides any tab left empty, and closes on Escape
''' or the button.
''' </summary>
Public Class jgcarihatalariform
    Private Sub carihatalariform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub carihatalariform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For i = 0 To CARIHESAPHATALIST.Count - 1
            ' Each entry adds only its third "<1>"-separated field, so an entry with fewer than
            ' two separators throws an index error.
            MemoEdit1.Text = MemoEdit1.Text + Split(CARIHESAPHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next
        For i = 0 To CARIMUHASEBEHATALIST.Count - 1
            MemoEdit2.Text = MemoEdit2.Text + Split(CARIMUHASEBEHATALIST.Item(i), "<1>")(2) + vbNewLine
        Next
        ' An empty list leaves its memo blank, so its tab is hidden.
        If MemoEdit1.Text = "" Then XtraTabPage1.PageVisible = False
        If MemoEdit2.Text = "" Then XtraTabPage2.PageVisible = False
    End Sub
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
