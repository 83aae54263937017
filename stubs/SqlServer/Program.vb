' SQL Server stand-in: start-up. Listens on 127.0.0.1 for TDS clients (a thread each), or runs a T-SQL
' script into a database file. Each database is <data>/<name>.db, a SQLite file.
'   mono SqlServer.exe [--port 1433] [--data <dir>] [--user sa] [--password <pw>]
'   mono SqlServer.exe [--data <dir>] --run-script <database> <file.sql>
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Public Module Settings
    Public Port As Integer = 1433, User As String = "sa", Password As String = "standin"
    Public DataDir As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")

    ' The file of an existing database (names compare without case), or Nothing.
    Public Function DbFile(name As String) As String
        If name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse Not Directory.Exists(DataDir) Then Return Nothing
        Return Directory.GetFiles(DataDir, "*.db").FirstOrDefault(Function(f) String.Equals(Path.GetFileNameWithoutExtension(f), name, StringComparison.OrdinalIgnoreCase))
    End Function

    Function Main(args As String()) As Integer
        Dim script As String() = Nothing
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : Port = CInt(args(i + 1))
                Case "--data" : DataDir = Path.GetFullPath(args(i + 1))
                Case "--user" : User = args(i + 1)
                Case "--password" : Password = args(i + 1)
                Case "--run-script" : If i + 2 < args.Length Then script = {args(i + 1), args(i + 2)}
            End Select
        Next
        If script IsNot Nothing Then Return RunScript(script(0), script(1))
        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in on 127.0.0.1:" & Port & ", data " & DataDir)
        Do
            Dim c = listener.AcceptTcpClient()
            Dim t As New Threading.Thread(AddressOf New TdsSession(c).Serve) With {.IsBackground = True}
            t.Start()
        Loop
    End Function

    Private Function RunScript(name As String, file As String) As Integer
        Directory.CreateDirectory(DataDir)
        Using db = Engine.Open(If(DbFile(name), Path.Combine(DataDir, name & ".db")), True)
            Dim results = Engine.Run(db, IO.File.ReadAllText(file), Nothing)
            Dim failed = results.FirstOrDefault(Function(r) r.ErrNumber <> 0)
            If failed IsNot Nothing Then Console.Error.WriteLine("Msg " & failed.ErrNumber & ": " & failed.ErrText) : Return 1
            Console.WriteLine(results.Count & " statements run into " & name)
        End Using
        Return 0
    End Function
End Module
