Imports System.Data.SqlClient

''' <summary>The program's SQL through sqlservermodul against the SQL Server stand-in.</summary>
Public Class SqlSunucuTestleri
    <Fact>
    Public Sub BaglantiDogruSifreyleKurulurYanlisSifreyleReddedilir()
        UI(Sub()
               ' DataDbs rewrites the server row each time. The second SqlBaglan call below sees
               ' the corrected password, so the row is read again on each call.
               DataDbs(Sunucu, "yanlis")
               Assert.False(sqlservermodul.SqlBaglan())
               ' A failed login is not thrown. SqlBaglan returns False and the server's "Login
               ' failed" text arrives as a message box.
               Assert.Contains(Mesajlar, Function(m) m.Contains("Login failed"))
               DataDbs(Sunucu)
               Assert.True(sqlservermodul.SqlBaglan())
               Assert.Equal(ConnectionState.Open, sqlservermodul.con.State)
           End Sub)
    End Sub

    <Fact>
    Public Sub ProgramSorgulariKayitlariDonerHatayiIletir()
        UI(Sub()
               Baglan()
               LogoSql("DELETE FROM LG_001_SRVCARD")
               LogoSql("DELETE FROM LG_001_UNITSETF")
               ' LOGICALREF 7 is what the SRVCARD row below refers to, so the LEFT JOIN can find
               ' "ADET".
               LogoSql("INSERT INTO LG_001_UNITSETF (LOGICALREF, CODE) VALUES (@p0, @p1)", 7, "ADET")
               ' The program's shared command object is used, with its connection set explicitly
               ' before each use.
               Dim cmd = sqlservermodul.cmd
               cmd.Connection = sqlservermodul.con
               cmd.CommandText = "INSERT INTO LG_001_SRVCARD (CODE, DEFINITION_, UNITSETREF) VALUES ('HZ-1', 'Bakım', 7)"
               Assert.Equal(1, cmd.ExecuteNonQuery())
               cmd.CommandText = "SELECT ITEM.CODE,ITEM.DEFINITION_,ITEM.UNITSETREF,USET.CODE AS UNITSETCODE FROM LG_001_SRVCARD ITEM WITH(NOLOCK) LEFT OUTER JOIN LG_001_UNITSETF USET WITH(NOLOCK) ON (ITEM.UNITSETREF = USET.LOGICALREF) Where ITEM.CODE='HZ-1'"
               Using rs = cmd.ExecuteReader()
                   Assert.True(rs.Read())
                   Assert.Equal("Bakım", rs("DEFINITION_"))
                   Assert.Equal("ADET", rs("UNITSETCODE"))
               End Using
               ' A second command runs on the same connection only after the reader above has been
               ' disposed.
               Using k As New SqlCommand("SELECT UNITSETREF FROM LG_001_SRVCARD WHERE CODE=@CODE", sqlservermodul.con)
                   k.Parameters.AddWithValue("@CODE", "HZ-1")
                   Assert.Equal(7, Convert.ToInt32(k.ExecuteScalar()))
               End Using
               cmd.CommandText = "SELECT * FROM LG_001_YOKTABLO"
               ' A query on a missing table raises a SqlException that names the table. It is not
               ' turned into a message box.
               Dim hata = Assert.Throws(Of SqlException)(Sub() cmd.ExecuteReader())
               Assert.Contains("LG_001_YOKTABLO", hata.Message)
           End Sub)
    End Sub
End Class
