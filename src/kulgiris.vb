Imports System.Data.SqlClient
Imports DevExpress.XtraEditors

''' <summary>
''' The login. The user and password are checked against KULLANICI in the program's own database
''' (rstSqldatabase, through rcon); on success the user's globals and the firm and period tables are
''' set, and anaform opens with only the licence's module groups.
''' </summary>
Public Class kulgiris
    ''' <summary>Opens rcon on the program's database with the SQL settings read from data.dbs.</summary>
    Public Shared Sub rstbaglan()
        If rcon.State = ConnectionState.Open Then rcon.Close()
        rcon.ConnectionString = "Server=" & Sqlserver & ";Database=" & rstSqldatabase & ";User ID=" & SqlKullanıcı & ";Password=" & SqlSifre & ";Application Name=" & degiskenler.sqlprogramserino & ""
        rcon.Open()
    End Sub

    Private Sub girisbuton_Click(sender As Object, e As EventArgs) Handles girisbuton.Click
        If kullanicitex.Text = "" Then
            XtraMessageBox.Show("Kullanıcı Adı Giriniz...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            kullanicitex.Focus()
            Exit Sub
        End If
        Try
            rstbaglan()
            Using c As New SqlCommand("SELECT LOGICALREF, YETKILER FROM KULLANICI WHERE KOD=@KOD AND SIFRE=@SIFRE", rcon)
                c.Parameters.AddWithValue("@KOD", kullanicitex.Text)
                c.Parameters.AddWithValue("@SIFRE", sifretex.Text)
                Using r = c.ExecuteReader()
                    If Not r.Read() Then
                        XtraMessageBox.Show("Kullanıcı Adı veya Şifre Hatalı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        sifretex.Focus()
                        Exit Sub
                    End If
                    kullaniciref = r("LOGICALREF").ToString()
                    kullaniciyekileri = r("YETKILER").ToString()
                End Using
            End Using
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        girisyapankullanici = kullanicitex.Text
        firmadonemayarla()
        fiayyukle()
        logkaydet("GIRIS", kullaniciref, girisyapankullanici, "Kullanıcı Girişi")
        anaform.HepsiniGizle()
        anaform.Show()
        Me.Close()
    End Sub

    Private Sub kapatbuton_Click(sender As Object, e As EventArgs) Handles kapatbuton.Click
        programkapat()
    End Sub

    Private Sub kulgiris_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then girisbuton.PerformClick()
    End Sub
End Class
