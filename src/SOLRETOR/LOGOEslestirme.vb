Imports System.Data.SqlClient
Imports SOLRETOR.Data
Imports SOLRETOR.LOGO.Managers
Imports SOLRETOR.LOGO.Models

Namespace Global.SOLRETOR.LOGOEslestirme

    ''' <summary>
    ''' Finds Logo account cards (LG_XXX_CLCARD) by TC number (TCKNO) or tax number (TAXNR),
    ''' spaces ignored. A non-empty selection criterion keeps only the accounts whose code begins
    ''' with it; of several matches the lowest code wins.
    ''' </summary>
    Public Class CariKod
        Private ReadOnly _sql As LogoSql
        Private ReadOnly _secim As String

        Public Sub New(connectionString As String, firma As Integer, cariSecim As String)
            _sql = New LogoSql(connectionString, firma)
            _secim = If(cariSecim, "")
        End Sub

        ''' <summary>
        ''' The card whose TC or tax number is numara, or Nothing.
        ''' </summary>
        Public Function Cari(numara As String) As XXX_CLCARD
            Return Bul(numara, numara)
        End Function

        ''' <summary>
        ''' The account code for numara, or "" when no card matches.
        ''' </summary>
        Public Function CariNo(numara As String) As String
            Dim c = Cari(numara)
            Return If(c Is Nothing, "", c.CODE)
        End Function

        Public Function CariVarMi(tckno As String, vergiNo As String) As Boolean
            Return Bul(tckno, vergiNo) IsNot Nothing
        End Function

        Private Function Bul(tckno As String, vergiNo As String) As XXX_CLCARD
            tckno = If(tckno, "").Replace(" ", "")
            vergiNo = If(vergiNo, "").Replace(" ", "")
            If tckno = "" AndAlso vergiNo = "" Then Return Nothing
            Using con = _sql.Baglan(), cmd As New SqlCommand("SELECT TOP 1 LOGICALREF, CODE, DEFINITION_, ACCEPTEINV FROM " & _sql.Tablo("CLCARD") &
                                                             " WHERE (TCKNO = @tckno OR TAXNR = @vergino) AND CODE LIKE @secim ORDER BY CODE", con)
                cmd.Parameters.AddWithValue("@tckno", If(tckno = "", CObj(DBNull.Value), tckno))
                cmd.Parameters.AddWithValue("@vergino", If(vergiNo = "", CObj(DBNull.Value), vergiNo))
                cmd.Parameters.AddWithValue("@secim", _secim & "%")
                Return LogoManager(Of XXX_CLCARD).Oku(cmd).FirstOrDefault()
            End Using
        End Function
    End Class

End Namespace

Namespace Global.SOLRETOR.LOGOEslestirme.Turler

    ''' <summary>
    ''' Tells whether a card code is in one of the firm's Logo card tables.
    ''' </summary>
    Public MustInherit Class Kartlar
        Private ReadOnly _sql As LogoSql
        Private ReadOnly _tablo As String

        Protected Sub New(connectionString As String, firma As Integer, tablo As String)
            _sql = New LogoSql(connectionString, firma)
            _tablo = _sql.Tablo(tablo)
        End Sub

        Public Function KontrolEt(kod As String) As Boolean
            Using con = _sql.Baglan(), cmd As New SqlCommand("SELECT COUNT(*) FROM " & _tablo & " WHERE CODE = @kod", con)
                cmd.Parameters.AddWithValue("@kod", If(kod, ""))
                Return CInt(cmd.ExecuteScalar()) > 0
            End Using
        End Function
    End Class

    ''' <summary>
    ''' Service cards, LG_XXX_SRVCARD.
    ''' </summary>
    Public Class HizmetKartlari
        Inherits Kartlar

        Public Sub New(connectionString As String, firma As Integer)
            MyBase.New(connectionString, firma, "SRVCARD")
        End Sub
    End Class

    ''' <summary>
    ''' Material cards, LG_XXX_ITEMS.
    ''' </summary>
    Public Class MalzemeKartlari
        Inherits Kartlar

        Public Sub New(connectionString As String, firma As Integer)
            MyBase.New(connectionString, firma, "ITEMS")
        End Sub
    End Class

End Namespace
