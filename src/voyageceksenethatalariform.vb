''' <summary>
''' Lists error messages from four shared lists, one memo per list, and hides the tab of any list
''' that has none. On load, each entry is split on "&lt;1&gt;" and its third field is appended as
''' one line.
''' </summary>
Public Class voyageceksenethatalariform


    Private Sub voyageceksenethatalariform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub voyageceksenethatalariform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim durum() As String
        For I As Integer = 0 To CEKSENETCARIHATALIST.Count - 1
            ' The third field (index 2) is read, so each entry needs at least two "<1>"
            ' separators; "a<1>b<1>msg" appends "msg", while fewer fields throw an
            ' IndexOutOfRangeException.
            durum = Split(CEKSENETCARIHATALIST(I), "<1>")
            MemoEdit1.Text = MemoEdit1.Text & durum(2) & vbNewLine
        Next
        For I As Integer = 0 To CEKSENETISYERIHATALIST.Count - 1
            durum = Split(CEKSENETISYERIHATALIST(I), "<1>")
            MemoEdit2.Text = MemoEdit2.Text & durum(2) & vbNewLine
        Next
        For I As Integer = 0 To CEKSENETSATELHATALIST.Count - 1
            durum = Split(CEKSENETSATELHATALIST(I), "<1>")
            MemoEdit3.Text = MemoEdit3.Text & durum(2) & vbNewLine
        Next

        For I As Integer = 0 To CEKSENETBANKAHATALIST.Count - 1
            durum = Split(CEKSENETBANKAHATALIST(I), "<1>")
            MemoEdit4.Text = MemoEdit4.Text & durum(2) & vbNewLine
        Next

        ' Every appended entry adds a newline, so a tab is hidden only when its list was empty.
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
    ''' Closes the form, as Escape does in the KeyDown handler.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
