''' <summary>
''' Search of jalvirocarihesapfisform: a DataTable.Select filter over JALVIRO.CARIFIS in
''' jalvirocarifisbulquery, from the filled fields joined by AND. One date matches that day; two
''' give an inclusive range compared as dates.
''' </summary>
Public Class jalvirocarifisbulform
    Private Sub jalvirocarifisbulform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.Enter Then tamam()
    End Sub

    Private Sub jalvirocarifisbulform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Stays False unless tamam runs, so Escape or Kapat leaves the list as it is.
        jalvirocarifisaramatamam = False
        tarih1.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        tamam()
    End Sub

    Sub tamam()
        Dim kosul As New List(Of String)
        Dim t1 As String = tarih1.Text.Replace("'", "''"), t2 As String = tarih2.Text.Replace("'", "''")
        If t1 <> "" Xor t2 <> "" Then kosul.Add("TARIH='" & t1 & t2 & "'")
        If t1 <> "" And t2 <> "" Then kosul.Add("CONVERT(TARIH,'System.DateTime')>='" & t1 & "' AND CONVERT(TARIH,'System.DateTime')<='" & t2 & "'")
        If fisno.Text <> "" Then kosul.Add("FISNO LIKE '%" & fisno.Text.Replace("'", "''") & "%'")
        If tex.Text <> "" Then kosul.Add("GENACK LIKE '%" & tex.Text.Replace("'", "''") & "%'")
        jalvirocarifisbulquery = String.Join(" AND ", kosul)
        jalvirocarifisaramatamam = True
        Me.Close()
    End Sub
End Class
