''' <summary>
''' Builds a filter fragment from the typed text over ARPRefCode, UNVAN, SalePersonRefCode and
''' SourceSlipRefvalue and returns it through degiskenler.carifisbulquery, setting carifisaramatamam
''' True only on Enter or SimpleButton1.
''' </summary>
Public Class jgcarifisbulform
    Private Sub jgcarifisbulform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If

        If e.KeyCode = Keys.Enter Then
            tamam()
        End If
    End Sub

    Private Sub jgcarifisbulform_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Reset on each open so that closing with Escape or SimpleButton4 leaves the flag False.
        degiskenler.carifisaramatamam = False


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

        ' Empty text leaves q empty, so the stored fragment carries no condition.
        If tex.Text <> "" Then

            Dim aranan As String = tex.Text.Replace("'", "''")

            ' The leading AND and the parentheses keep the OR chain grouped when it is joined
            ' after another condition.
            q = " AND (ARPRefCode LIKE '%" & aranan & "%' OR UNVAN LIKE '%" & aranan & "%' OR SalePersonRefCode LIKE '%" & aranan & "%' OR SourceSlipRefvalue LIKE '%" & aranan & "%')"

        End If



        degiskenler.carifisbulquery = q

        degiskenler.carifisaramatamam = True

        Me.Close()

    End Sub

    Private Sub tex_EditValueChanged(sender As Object, e As EventArgs) Handles tex.EditValueChanged

    End Sub
End Class
