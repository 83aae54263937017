Imports System.Data.SqlClient

Namespace Global.SOLRETOR.Data

    ''' <summary>
    ''' Collects error messages; Success holds while none has been added.
    ''' </summary>
    Public Class ProcessResult
        Private ReadOnly _hatalar As New List(Of String)

        Public ReadOnly Property Success As Boolean
            Get
                Return _hatalar.Count = 0
            End Get
        End Property

        Public Sub AddError(message As String)
            _hatalar.Add(message)
        End Sub

        Public Function JoinMessages(separator As String) As String
            Return String.Join(separator, _hatalar)
        End Function
    End Class

    ''' <summary>
    ''' A Logo database on SQL Server for one firm and period. Table names follow Logo's pattern:
    ''' firm 1 and period 1 give LG_001_CLCARD and LG_001_01_INVOICE.
    ''' </summary>
    Public Class LogoSql
        Public ReadOnly ConnectionString As String
        Public ReadOnly Firma As Integer
        Public ReadOnly Donem As Integer

        Public Sub New(connectionString As String, firma As Integer, Optional donem As Integer = 1)
            Me.ConnectionString = connectionString
            Me.Firma = firma
            Me.Donem = donem
        End Sub

        Public Function Tablo(ad As String) As String
            Return "LG_" & Firma.ToString("000") & "_" & ad
        End Function

        Public Function DonemTablo(ad As String) As String
            Return "LG_" & Firma.ToString("000") & "_" & Donem.ToString("00") & "_" & ad
        End Function

        ''' <summary>
        ''' An open connection; the caller closes it.
        ''' </summary>
        Public Function Baglan() As SqlConnection
            Dim con As New SqlConnection(ConnectionString)
            con.Open()
            Return con
        End Function
    End Class

End Namespace
