' Shows four lists of error entries held in the shared degiskenler module, one list per tab, each
' in its own memo box. On load, every entry is split on the "<1>" marker and only its third field
' is shown. Tabs whose lists are empty are hidden. Escape or the button closes the form.
Imports DevExpress.XtraEditors
Imports SOLRETOR
Public Class jalvirocarifishatalariform
    Private Sub jalvirocarifishatalariform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub jalvirocarifishatalariform_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' For an entry like "a<1>b<1>c" this appends "c" and a newline, and an entry with fewer
        ' than two markers throws an index error.
        For i = 0 To degiskenler.jalviroCARIFISCARIHATALIST.Count - 1
            MemoEdit1.Text &= Split(degiskenler.jalviroCARIFISCARIHATALIST(i), "<1>")(2) & vbNewLine
        Next
        For j = 0 To degiskenler.jalviroCARIFISISYERIHATALIST.Count - 1
            MemoEdit2.Text &= Split(degiskenler.jalviroCARIFISISYERIHATALIST(j), "<1>")(2) & vbNewLine
        Next
        For j = 0 To degiskenler.jalviroCARIFISSATELHATALIST.Count - 1
            MemoEdit3.Text &= Split(degiskenler.jalviroCARIFISSATELHATALIST(j), "<1>")(2) & vbNewLine
        Next
        For j = 0 To degiskenler.jalviroCARIFISBANKAHATALIST.Count - 1
            MemoEdit4.Text &= Split(degiskenler.jalviroCARIFISBANKAHATALIST(j), "<1>")(2) & vbNewLine
        Next
        ' Each entry adds at least a newline, so a memo is empty only when its list had no
        ' entries.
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
