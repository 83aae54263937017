''' <summary>
''' Displays the text from degiskenler.fisislemehata in MemoEdit1 and closes on Escape or a
''' SimpleButton4 click.
''' </summary>
Public Class logofishata
    Private Sub logofishata_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub



    Private Sub logofishata_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Read once at load, so later changes to fisislemehata don't refresh an open form.
        MemoEdit1.Text = degiskenler.fisislemehata
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
End Class
