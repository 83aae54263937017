' Stand-in for the old Finisar.SQLite ADO.NET provider: the few classes the program's start-up and settings
' code use, each handing its work on to System.Data.SQLite. Paths in "Data Source" may use '\', as on
' Windows; they are turned to this system's separator.
Imports SDS = System.Data.SQLite

Namespace Finisar.SQLite

    Public Class SQLiteConnection
        Implements IDisposable
        Friend ReadOnly Inner As New SDS.SQLiteConnection()
        Private text As String = ""

        Public Property ConnectionString As String
            Get
                Return text
            End Get
            Set(value As String)
                text = value
                Dim parts As New List(Of String)
                ' Only the Data Source, New and Version keys reach System.Data.SQLite; any other
                ' key, such as the Compress option often found in Finisar connection strings, is
                ' dropped here instead of being applied.
                For Each part In value.Split(";"c)
                    Dim eq = part.IndexOf("="c)
                    If eq < 0 Then Continue For
                    Dim key = part.Substring(0, eq).Trim().ToLowerInvariant()
                    Dim v = part.Substring(eq + 1).Trim()
                    If key = "data source" Then
                        parts.Add("Data Source=" & v.Replace("\"c, IO.Path.DirectorySeparatorChar))
                    ElseIf key = "new" AndAlso Not v.Equals("True", StringComparison.OrdinalIgnoreCase) Then
                        parts.Add("FailIfMissing=True")
                    ElseIf key = "version" Then
                        parts.Add("Version=" & v)
                    End If
                Next
                Inner.ConnectionString = String.Join(";", parts)
            End Set
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As SQLiteCommand
            Return New SQLiteCommand(Inner.CreateCommand())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class SQLiteCommand
        Implements IDisposable
        Private ReadOnly inner As SDS.SQLiteCommand

        Friend Sub New(command As SDS.SQLiteCommand)
            inner = command
        End Sub

        Public Property CommandText As String
            Get
                Return inner.CommandText
            End Get
            Set(value As String)
                inner.CommandText = value
            End Set
        End Property

        Public ReadOnly Property Parameters As SDS.SQLiteParameterCollection
            Get
                Return inner.Parameters
            End Get
        End Property

        Public Function ExecuteReader() As SQLiteDataReader
            Return New SQLiteDataReader(inner.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return inner.ExecuteScalar()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub
    End Class

    Public Class SQLiteDataReader
        Implements IDisposable
        Private ReadOnly inner As SDS.SQLiteDataReader

        Friend Sub New(reader As SDS.SQLiteDataReader)
            inner = reader
        End Sub

        Public Function Read() As Boolean
            Return inner.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return inner(name)
            End Get
        End Property

        Public Sub Close()
            inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub
    End Class
End Namespace
