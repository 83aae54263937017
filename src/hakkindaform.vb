''' <summary>About: the program, its version and what the licence check left in the globals.</summary>
Public Class hakkindaform
    ''' <summary>
    ''' Copies the globals into the five fields; terminalsayi is the only number among them and is
    ''' turned into text.
    ''' </summary>
    Private Sub hakkindaform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        programtex.Text = programaditex
        versiyontex.Text = programverisyontex
        lisanstex.Text = lisansbitistarihi
        serinotex.Text = sqlprogramserino
        terminaltex.Text = terminalsayi.ToString()
        ' All five are made read-only after filling, so the values can be seen but not edited.
        For Each t In {programtex, versiyontex, lisanstex, serinotex, terminaltex}
            t.Properties.ReadOnly = True
        Next
    End Sub

    Private Sub kapatbuton_Click(sender As Object, e As EventArgs) Handles kapatbuton.Click
        Me.Close()
    End Sub

    Private Sub hakkindaform_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
