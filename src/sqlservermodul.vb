' Loads saved connection settings from a local SQLite file and opens a shared SQL Server
' connection with session options set. It also turns the chosen firm and period text into
' table-name prefixes and period dates. All state lives in public module fields. oku must fill the
' settings before SqlBaglan builds its connection strings, and firmadonemayarla sets the prefixes
' before calling donemtarihiayarla. sqlbaglantiyap uses SqlBaglan's result to choose which form to
' show.
Imports System.Data.SqlClient
Imports Finisar.SQLite
Imports DevExpress.XtraEditors

Module sqlservermodul
 
    Public rs As SqlDataReader
    Public rs1 As SqlDataReader
    Public SQLlitecommand As SQLiteCommand
    Public SQLlitereader As SQLiteDataReader
    Public con As New SqlConnection()
    Public cmd As New SqlCommand
    Public rcon As New SqlConnection()
    Public rcmd As New SqlCommand
    Public cmd1 As New SqlCommand
    Public sqlcon As New SqlConnection
    Public SQLliteconnect As New SQLiteConnection

    ''' <summary>
    ''' firma and donem are expected to start with a numeric code followed by "-", and donem also
    ''' carries "(start-end)" dates that donemtarihiayarla reads.
    ''' </summary>
    Public Sqlserver, Sqldatabase, SqlKullanıcı, SqlSifre, rstSqldatabase, firma, donem, doviz, maltip, Rstfirma, Rstdonem, sorgufirmalı, sorgufirmalıdonemlı, sorgufirmalıdonemlıwiev As String
    Sub sqlbaglantiyap()
        Dim sonuc As Boolean
        sonuc = SqlBaglan()
        If sonuc = True Then
            kulgiris.Show()
        Else
            sqlbaglantiform.Show()
        End If
    End Sub

    Public Function SqlBaglan() As Boolean
        oku()
        ' An open connection is closed and its pool cleared so the rebuilt connection string takes
        ' effect on the next Open.
        If con.State = ConnectionState.Open Then
            con.Close()
            SqlConnection.ClearPool(con)
        End If
        Try
            SOLRETORXmlReader.ConnectionString = "Server=" & Sqlserver & ";Database=" & Sqldatabase & ";User ID=" & SqlKullanıcı & ";Password=" & SqlSifre & ";Application Name=" & degiskenler.sqlprogramserino & ""
            con.ConnectionString = "Server=" & Sqlserver & ";Database=" & Sqldatabase & ";User ID=" & SqlKullanıcı & ";Password=" & SqlSifre & ";Application Name=" & degiskenler.sqlprogramserino & ""
            ' Database is read from the connection string before opening, so an empty database or
            ' server setting returns False without any connection attempt.
            If con.Database = "" Then
                Return False
            End If
            If Sqlserver = "" Then
                Return False
            End If
            con.Open()
            If con.State = ConnectionState.Open Then
                ' SET options last for the session, so they are sent on this same connection; dmy
                ' makes date literals parse as day-month-year.
                cmd.Connection = con
                cmd.CommandText = "Set DateFormat dmy"
                rs = cmd.ExecuteReader
                rs.Close()
                cmd.Connection = con
                cmd.CommandText = "SET ARITHABORT ON"
                rs = cmd.ExecuteReader
                rs.Close()
                cmd.CommandText = "SET NO_BROWSETABLE ON"
                rs = cmd.ExecuteReader
                rs.Read()
                rs.Close()
                Return True
            End If
            Return True
        Catch
            MsgBox(Err().Description)
            Return False
        End Try

    End Function
    Sub firmadonemayarla()
        Dim Firmakodu, DonemKodu As Integer
        Try
            ' Assigning the first "-" part to an Integer throws on non-numeric text, which the
            ' Catch reports as no selection; "5-ABC" gives Firmakodu 5 and Rstfirma "5".
            Firmakodu = Split(firma, "-")(0)
            Rstfirma = Split(firma, "-")(0)
        Catch
            XtraMessageBox.Show("Firma Seçiniz...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        Try
            DonemKodu = Split(donem, "-")(0)
            Rstdonem = Split(donem, "-")(0)
        Catch
            XtraMessageBox.Show("Dönem Seçiniz...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        Try
            ' Firm 5 with period 1 gives LG_005, LG_005_01 and LV_005_01.
            sorgufirmalı = "LG_" + Firmakodu.ToString("000")
        Catch
            Exit Sub
        End Try
        Try
            sorgufirmalıdonemlı = "LG_" + Firmakodu.ToString("000") + "_" + DonemKodu.ToString("00")
            sorgufirmalıdonemlıwiev = "LV_" + Firmakodu.ToString("000") + "_" + DonemKodu.ToString("00")
        Catch
            Exit Sub
        End Try
        donemtarihiayarla()
    End Sub
    Sub donemtarihiayarla()
        Try
            ' For "1 (a-b)" the text after "(" is "a-b)", the ")" is removed, and the halves give
            ' donemtarihi1 "a" and donemtarihi2 "b"; a missing "(" or "-" throws and shows the
            ' warning.
            Dim donemt = Replace(Split(Trim(donem), "(")(1), ")", "")
            donemtarihi1 = Split(donemt, "-")(0)

            Dim donemt1 = Replace(Split(Trim(donem), "(")(1), ")", "")
            donemtarihi2 = Split(donemt, "-")(1)
        Catch
            XtraMessageBox.Show("Dönem Tarihleri Geçersiz...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    Sub oku()
        SQLliteconnect.Close()
        ' The settings file is looked up next to the executable on every call.
        SQLliteconnect.ConnectionString = "Data Source=" & Application.StartupPath & "\data.dbs;Version=3;New=False;Compress=True;"
        SQLliteconnect.Open()
        SQLlitecommand = SQLliteconnect.CreateCommand
        SQLlitecommand.CommandText = "select * from server"
        SQLlitereader = SQLlitecommand.ExecuteReader
        ' Each row overwrites the fields, so with several rows the last one wins.
        While SQLlitereader.Read
            Sqlserver = SQLlitereader.Item("server")
            Sqldatabase = SQLlitereader.Item("database")
            rstSqldatabase = SQLlitereader.Item("rstdatabase")
            SqlKullanıcı = SQLlitereader.Item("user")
            SqlSifre = SQLlitereader.Item("pasword")
            firma = SQLlitereader.Item("firma")
            donem = SQLlitereader.Item("donem")
            doviz = SQLlitereader.Item("doviz")
            maltip = SQLlitereader.Item("mkart")
        End While
        SQLlitereader.Close()
        SQLliteconnect.Close()
    End Sub
    ''' <summary>
    ''' Returns True if a query on rcon succeeds and False on any exception; rcon is not opened
    ''' here, so it must already be open.
    ''' </summary>
    Function Sqlkontrol() As Boolean

        ' Lets the UI process pending messages before the blocking query.
        Application.DoEvents()
        Try

            rcmd.Connection = rcon
            rcmd.CommandText = "SELECT * FROM AYAR"
            rs = rcmd.ExecuteReader
            While rs.Read

            End While
            rs.Close()
            Return True
        Catch
            If rs IsNot Nothing Then rs.Close()
            Return False
        End Try

    End Function
End Module
