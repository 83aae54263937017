Imports DevExpress.XtraEditors

''' <summary>
''' The SQL settings: edits the server row of data.dbs, then connects with them. At start-up it goes on
''' to the login; opened from anaform (sqlayardegistir = 1) it refreshes anaform instead.
''' </summary>
Public Class sqlbaglantiform
    Private Sub sqlbaglantiform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' A failed read is ignored, so the fields show whatever the globals already hold.
            oku()
        Catch
        End Try
        servertex.Text = Sqlserver
        databasetex.Text = Sqldatabase
        rstdatabasetex.Text = rstSqldatabase
        usertex.Text = SqlKullanıcı
        sifretex.Text = SqlSifre
        firmatex.Text = firma
        donemtex.Text = donem
        doviztex.Text = doviz
        mkarttex.Text = maltip
    End Sub

    Private Sub kaydetbuton_Click(sender As Object, e As EventArgs) Handles kaydetbuton.Click
        If servertex.Text = "" Then
            XtraMessageBox.Show("Sql Server Boş Bırakılamaz.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            servertex.Focus()
            Exit Sub
        End If
        ' Closed first because a connection string can only be changed while the connection is
        ' closed.
        SQLliteconnect.Close()
        SQLliteconnect.ConnectionString = "Data Source=" & Application.StartupPath & "\data.dbs;Version=3;New=False;Compress=True;"
        SQLliteconnect.Open()
        SQLlitecommand = SQLliteconnect.CreateCommand
        ' Every row is deleted before the insert, so the table is left with just this one row.
        SQLlitecommand.CommandText = "DELETE FROM server"
        SQLlitecommand.ExecuteNonQuery()
        ' The values go in as parameters, and the command is newly made by CreateCommand, so its
        ' parameter list starts empty.
        SQLlitecommand.CommandText = "INSERT INTO server (server, database, rstdatabase, user, pasword, firma, donem, doviz, mkart) VALUES (@server, @database, @rstdatabase, @user, @pasword, @firma, @donem, @doviz, @mkart)"
        SQLlitecommand.Parameters.AddWithValue("@server", servertex.Text)
        SQLlitecommand.Parameters.AddWithValue("@database", databasetex.Text)
        SQLlitecommand.Parameters.AddWithValue("@rstdatabase", rstdatabasetex.Text)
        SQLlitecommand.Parameters.AddWithValue("@user", usertex.Text)
        SQLlitecommand.Parameters.AddWithValue("@pasword", sifretex.Text)
        SQLlitecommand.Parameters.AddWithValue("@firma", firmatex.Text)
        SQLlitecommand.Parameters.AddWithValue("@donem", donemtex.Text)
        SQLlitecommand.Parameters.AddWithValue("@doviz", doviztex.Text)
        SQLlitecommand.Parameters.AddWithValue("@mkart", mkarttex.Text)
        SQLlitecommand.ExecuteNonQuery()
        SQLliteconnect.Close()

        ' SqlBaglan shows the connection error itself; the form stays open to correct it.
        If Not SqlBaglan() Then Exit Sub
        ' A value of 1 means the form was opened from anaform. It is reset to 0 first, so a later
        ' opening counts as start-up unless the flag is set again.
        If sqlayardegistir = 1 Then
            sqlayardegistir = 0
            Try
                ' A failure on the program's own database is shown but does not stop the refresh
                ' below.
                kulgiris.rstbaglan()
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            firmadonemayarla()
            anaform.sqlayardansonraacilankullaniciyukle()
            Me.Close()
        Else
            ' At start-up the form closes and the login follows.
            Me.Close()
            kulgiris.Show()
        End If
    End Sub

    Private Sub kapatbuton_Click(sender As Object, e As EventArgs) Handles kapatbuton.Click
        ' When opened from anaform, Kapat only closes the form; at start-up it calls programkapat
        ' instead of going on to the login.
        If sqlayardegistir = 1 Then
            sqlayardegistir = 0
            Me.Close()
        Else
            programkapat()
        End If
    End Sub
End Class
