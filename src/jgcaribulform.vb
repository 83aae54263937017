''' <summary>
''' Builds a LIKE filter over KODU, UNVAN and OZELKOD from the typed text and returns it through
''' degiskenler.caribulquery; only Enter or SimpleButton1 set cariaramatamam True, while Escape or
''' SimpleButton4 close with it still False from Load.
''' </summary>
Public Class jgcaribulform
    Private Sub jgcaribulform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If

        If e.KeyCode = Keys.Enter Then
            tamam()
        End If
    End Sub

    Private Sub jgcaribulform_Load(sender As Object, e As EventArgs) Handles Me.Load
        degiskenler.cariaramatamam = False


        tex.Focus()


    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        tamam()

    End Sub
    Sub tamam()


        Dim q As String = ""

        If tex.Text <> "" Then

            ' Doubling single quotes, e.g. O'Neil to O''Neil, keeps the typed text inside the
            ' quoted literal.
            Dim aranan As String = tex.Text.Replace("'", "''")

            q = "KODU LIKE '%" & aranan & "%' OR UNVAN LIKE '%" & aranan & "%' OR OZELKOD LIKE '%" & aranan & "%'"

        End If



        degiskenler.caribulquery = q

        degiskenler.cariaramatamam = True

        Me.Close()

    End Sub
End Class
