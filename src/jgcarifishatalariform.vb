' Shows the entries of four error lists on four tabs, one entry per line, and hides each tab whose
' list adds no text; Escape or the button closes the form.
Imports System.Windows.Forms

Public Class jgcarifishatalariform
    Private Sub jgcarifishatalariform_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub jgcarifishatalariform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Index 2 is read, so each entry needs at least two "<1>" separators or it throws; for
        ' "a<1>b<1>msg" the line shown is "msg".
        For i As Integer = 0 To CARIFISCARIHATALIST.Count - 1
            MemoEdit1.Text = MemoEdit1.Text & Split(CARIFISCARIHATALIST(i), "<1>")(2) & vbNewLine
        Next
        For i As Integer = 0 To CARIFISISYERIHATALIST.Count - 1
            MemoEdit2.Text = MemoEdit2.Text & Split(CARIFISISYERIHATALIST(i), "<1>")(2) & vbNewLine
        Next
        For i As Integer = 0 To CARIFISSATELHATALIST.Count - 1
            MemoEdit3.Text = MemoEdit3.Text & Split(CARIFISSATELHATALIST(i), "<1>")(2) & vbNewLine
        Next
        For i As Integer = 0 To CARIFISBANKAHATALIST.Count - 1
            MemoEdit4.Text = MemoEdit4.Text & Split(CARIFISBANKAHATALIST(i), "<1>")(2) & vbNewLine
        Next
        ' A memo stays empty only when its list had no entries; an entry with an empty third field
        ' still adds a newline, so its tab stays visible.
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

    ''' <summary>
    ''' Closes the form the same way the Escape key does.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
