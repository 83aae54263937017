' SQL Server stand-in: one client connection speaking TDS 7.2-7.4 (PRELOGIN, LOGIN7, SQL batch, RPC
' sp_executesql, transaction requests, attention), answering from Engine on the database's SQLite file.
Imports System.Data.SQLite
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

Public Class TdsSession
    Private ReadOnly client As TcpClient, net As NetworkStream
    Private db As SQLiteConnection
    Private packetSize As Integer = 4096, tdsVersion As UInteger, txId As Long
    Private ReadOnly o As New MemoryStream, w As New BinaryWriter(o, Encoding.Unicode)
    Private Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}   ' SQL_Latin1_General_CP1_CI_AS
    Private Shared ReadOnly U As Encoding = Encoding.Unicode

    Public Sub New(c As TcpClient)
        client = c : net = c.GetStream()
    End Sub

    Public Sub Serve()
        Try
            Do
                Dim type As Byte, data = ReadMessage(type)
                If data Is Nothing Then Exit Do
                Select Case type
                    Case &H12 : Prelogin()
                    Case &H10 : If Not Login(data) Then Exit Do
                    Case &H1 : Dim p = Headers(data) : WriteResults(Engine.Run(db, U.GetString(data, p, data.Length - p), Nothing), False)
                    Case &H3 : Rpc(data)
                    Case &HE : Transaction(data)
                    ' Nothing is cancelled here: the reply is only a DONE with the attention bit.
                    ' SQL Server stops the running request before it acknowledges.
                    Case &H6 : Done(&HFD, &H20, 0, 0)                   ' attention: acknowledged
                    Case Else : Exit Do
                End Select
                Send()
            Loop
        Catch ex As Exception                                      ' one client's failure never stops the server
            If Not TypeOf ex Is IOException Then Console.Error.WriteLine("connection dropped: " & ex.Message)
        Finally
            If db IsNot Nothing Then db.Dispose()
            client.Close()
        End Try
    End Sub

    ' One request: packets of 8-byte headers, until the end-of-message bit.
    Private Function ReadMessage(ByRef type As Byte) As Byte()
        Dim all As New MemoryStream, head(7) As Byte
        Do
            If Not Fill(head) Then Return Nothing
            type = head(0)
            Dim body((head(2) * 256 + head(3)) - 9) As Byte
            If Not Fill(body) Then Return Nothing
            all.Write(body, 0, body.Length)
        Loop Until (head(1) And 1) = 1
        Return all.ToArray()
    End Function

    Private Function Fill(buf As Byte()) As Boolean
        Dim n = 0
        While n < buf.Length
            Dim r = net.Read(buf, n, buf.Length - n)
            If r = 0 Then Return False
            n += r
        End While
        Return True
    End Function

    ' Sends the tokens written to o as type-4 (reply) packets of the agreed size.
    Private Sub Send()
        Dim data = o.ToArray(), pos = 0, id As Byte = 1
        o.SetLength(0)
        Do
            Dim n = Math.Min(packetSize - 8, data.Length - pos)
            Dim last = pos + n >= data.Length, len = n + 8
            ' The SPID bytes of every reply header stay 0, where SQL Server puts the session's id.
            net.Write({4, If(last, 1, 0), CByte(len >> 8), CByte(len And 255), 0, 0, id, 0}, 0, 8)
            net.Write(data, pos, n)
            pos += n : id = CByte((id + 1) And 255)
            If last Then Exit Do
        Loop
    End Sub

    Private Function Headers(data As Byte()) As Integer    ' ALL_HEADERS, sent from TDS 7.2 on
        Return If(tdsVersion >= &H72000000UI, BitConverter.ToInt32(data, 0), 0)
    End Function

    Private Sub Prelogin()
        ' Options VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS; then their data.
        Dim opts = {New Byte() {0, 15, 0, 7, &HD0, 0, 0}, New Byte() {1, 2}, New Byte() {2, 0}, New Byte() {3}, New Byte() {4, 0}}
        Dim off = opts.Length * 5 + 1
        For Each op In opts
            w.Write(op(0)) : w.Write(CByte(off >> 8)) : w.Write(CByte(off And 255)) : w.Write(CByte(0)) : w.Write(CByte(op.Length - 1))
            off += op.Length - 1
        Next
        w.Write(CByte(&HFF))
        For Each op In opts : w.Write(op, 1, op.Length - 1) : Next
    End Sub

    Private Function Login(d As Byte()) As Boolean
        tdsVersion = BitConverter.ToUInt32(d, 4)
        packetSize = Math.Max(512, Math.Min(32767, BitConverter.ToInt32(d, 8)))
        Dim str = Function(at As Integer) U.GetString(d, BitConverter.ToUInt16(d, at), BitConverter.ToUInt16(d, at + 2) * 2)
        Dim pw(BitConverter.ToUInt16(d, 46) * 2 - 1) As Byte
        For i = 0 To pw.Length - 1
            Dim b = d(BitConverter.ToUInt16(d, 44) + i) Xor &HA5
            pw(i) = CByte(((b >> 4) Or (b << 4)) And 255)
        Next
        Dim user = str(40), name = str(68)
        If name = "" Then name = "master"
        Dim file = Settings.DbFile(name)
        ' There is one login only, taken from Settings: the user name compares without case and
        ' the password compares exactly. SQL Server checks its own logins and the login's right to
        ' open the database.
        If Not String.Equals(user, Settings.User, StringComparison.OrdinalIgnoreCase) OrElse U.GetString(pw) <> Settings.Password Then
            ErrorToken(18456, 14, "Login failed for user '" & user & "'.")
        ElseIf file Is Nothing Then
            ErrorToken(4060, 11, "Cannot open database """ & name & """ requested by the login. The login failed.")
            ErrorToken(18456, 14, "Login failed for user '" & user & "'.")
        Else
            db = Engine.Open(file, False)
            EnvChange(1, name, "master")
            w.Write(CByte(&HE3)) : w.Write(CUShort(8)) : w.Write(CByte(7)) : w.Write(CByte(5)) : w.Write(Collation) : w.Write(CByte(0))
            Dim prog = "Microsoft SQL Server"
            w.Write(CByte(&HAD)) : w.Write(CUShort(10 + 1 + prog.Length * 2)) : w.Write(CByte(1))
            w.Write(CByte(tdsVersion >> 24)) : w.Write(CByte((tdsVersion >> 16) And 255)) : w.Write(CByte((tdsVersion >> 8) And 255)) : w.Write(CByte(tdsVersion And 255))
            BVar(prog) : w.Write({CByte(15), CByte(0), CByte(7), CByte(&HD0)})
            EnvChange(4, packetSize.ToString(), "4096")
            Done(&HFD, 0, 0, 0)
            Return True
        End If
        Done(&HFD, 2, 0, 0)
        Send()
        Return False
    End Function

    Private Sub Rpc(d As Byte())
        Dim p = Headers(d), procId = 0, procName = ""
        Dim nameLen = BitConverter.ToUInt16(d, p) : p += 2
        If nameLen = &HFFFF Then procId = BitConverter.ToUInt16(d, p) : p += 2 Else procName = U.GetString(d, p, nameLen * 2) : p += nameLen * 2
        p += 2
        Dim params As New List(Of KeyValuePair(Of String, Object))
        Try
            While p < d.Length AndAlso d(p) < &H80
                Dim name = U.GetString(d, p + 1, d(p) * 2) : p += 1 + d(p) * 2 + 1
                params.Add(New KeyValuePair(Of String, Object)(name, Value(d, p)))
            End While
        Catch ex As NotSupportedException
            WriteResults({New Result With {.ErrNumber = 8016, .ErrText = ex.Message}}.ToList(), True) : Return
        End Try
        ' Only sp_executesql runs, by name or by procedure id 10. Any other procedure gets error
        ' 2812, while SQL Server runs any stored procedure the database holds.
        If procId = 10 OrElse procName.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
            WriteResults(Engine.Run(db, CStr(params(0).Value), params.Skip(2).ToList()), True)
        Else
            WriteResults({New Result With {.ErrNumber = 2812, .ErrText = "Could not find stored procedure '" & procName & "'."}}.ToList(), True)
        End If
    End Sub

    ' One RPC parameter value after its TYPE_INFO (the types AddWithValue sends).
    Private Function Value(d As Byte(), ByRef p As Integer) As Object
        Dim t = d(p) : p += 1
        Select Case t
            Case &H26, &H68, &H6D, &H6F, &H6E                 ' intn bitn floatn datetimen moneyn
                Dim n = d(p + 1) : p += 2 + n
                If n = 0 Then Return DBNull.Value
                Dim q = p - n
                Select Case t
                    Case &H26 : Return If(n = 1, CObj(d(q)), If(n = 2, CObj(BitConverter.ToInt16(d, q)), If(n = 4, CObj(BitConverter.ToInt32(d, q)), BitConverter.ToInt64(d, q))))
                    Case &H68 : Return d(q) <> 0
                    Case &H6D : Return If(n = 4, CDbl(BitConverter.ToSingle(d, q)), BitConverter.ToDouble(d, q))
                    Case &H6F
                        If n = 4 Then Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToUInt16(d, q)).AddMinutes(BitConverter.ToUInt16(d, q + 2))
                        Return New DateTime(1900, 1, 1).AddDays(BitConverter.ToInt32(d, q)).AddMilliseconds(Math.Round(BitConverter.ToUInt32(d, q + 4) * 10 / 3.0))
                    Case Else : Return If(n = 4, BitConverter.ToInt32(d, q), (CLng(BitConverter.ToInt32(d, q)) << 32) + BitConverter.ToUInt32(d, q + 4)) / 10000D
                End Select
            Case &H6A, &H6C                                    ' decimal numeric
                Dim scale = d(p + 2), n = d(p + 3) : p += 4 + n
                If n = 0 Then Return DBNull.Value
                Dim m(15) As Byte
                Array.Copy(d, p - n + 1, m, 0, n - 1)
                Return New Decimal(BitConverter.ToInt32(m, 0), BitConverter.ToInt32(m, 4), BitConverter.ToInt32(m, 8), d(p - n) = 0, scale)
            Case &HE7, &HEF, &HA7, &HAF, &HA5, &HAD            ' nvarchar nchar varchar char varbinary binary
                Dim max = BitConverter.ToUInt16(d, p) : p += 2 + If(t = &HA5 OrElse t = &HAD, 0, 5)
                Dim bytes As New MemoryStream
                If max = &HFFFF Then                           ' (max): chunked
                    Dim total = BitConverter.ToUInt64(d, p) : p += 8
                    If total = UInt64.MaxValue Then Return DBNull.Value
                    Do
                        Dim n = BitConverter.ToInt32(d, p) : p += 4
                        If n = 0 Then Exit Do
                        bytes.Write(d, p, n) : p += n
                    Loop
                Else
                    Dim n = BitConverter.ToUInt16(d, p) : p += 2
                    If n = &HFFFF Then Return DBNull.Value
                    bytes.Write(d, p, n) : p += n
                End If
                If t = &HA5 OrElse t = &HAD Then Return bytes.ToArray()
                Return If(t = &HE7 OrElse t = &HEF, U, Encoding.GetEncoding(1252)).GetString(bytes.ToArray())
        End Select
        ' Parameter types outside the list above, such as uniqueidentifier, date, time or
        ' datetime2, end the request with error 8016 here, although SQL Server accepts them.
        Throw New NotSupportedException("Parameter type 0x" & t.ToString("X2") & " is not supported.")
    End Function

    Private Sub Transaction(d As Byte())
        Dim p = Headers(d), req = BitConverter.ToUInt16(d, p)
        Dim name = If(req >= 7 AndAlso p + 2 < d.Length, U.GetString(d, p + 3, d(p + 2) * 2), "")
        Dim sql = {"", "BEGIN", "", "COMMIT", If(name = "", "ROLLBACK", "ROLLBACK TO " & name), "SAVEPOINT " & name}(Math.Max(0, Math.Min(5, req - 4)))
        Try
            If sql <> "" Then Engine.Exec(db, sql)
        Catch ex As SQLiteException When req <> 8
            ErrorToken(3902, 16, ex.Message) : Done(&HFD, 2, 0, 0) : Return
        Catch ex As SQLiteException                             ' rollback with no transaction open
        End Try
        Dim id = BitConverter.GetBytes(If(req = 5, Threading.Interlocked.Increment(txId), txId))
        If req = 5 OrElse req = 7 OrElse (req = 8 AndAlso name = "") Then
            w.Write(CByte(&HE3)) : w.Write(CUShort(11)) : w.Write(CByte(If(req = 5, 8, If(req = 7, 9, 10))))
            If req = 5 Then w.Write(CByte(8)) : w.Write(id) : w.Write(CByte(0)) Else w.Write(CByte(0)) : w.Write(CByte(8)) : w.Write(id)
        End If
        Done(&HFD, 0, 0, 0)
    End Sub

    ' Each statement's rows and DONE (DONEINPROC inside an RPC); an error ends the reply with ERROR.
    Private Sub WriteResults(results As List(Of Result), proc As Boolean)
        For i = 0 To results.Count - 1
            Dim r = results(i)
            If r.ErrNumber <> 0 Then
                ErrorToken(r.ErrNumber, 16, r.ErrText)
                Done(If(proc, &HFE, &HFD), 2, 0, 0) : Return
            End If
            If r.Columns IsNot Nothing Then Rows(r)
            Done(If(proc, &HFF, &HFD), If(r.Count >= 0, &H10, 0) Or If(proc OrElse i < results.Count - 1, 1, 0), r.CurCmd, Math.Max(0, r.Count))
        Next
        If proc Then
            w.Write(CByte(&H79)) : w.Write(0) : Done(&HFE, 0, &HE0, 0)
        ElseIf results.Count = 0 Then
            Done(&HFD, 0, 0, 0)
        End If
    End Sub

    Private Sub Rows(r As Result)
        w.Write(CByte(&H81)) : w.Write(CUShort(r.Columns.Count))
        For Each c In r.Columns
            ' Every column goes out with user type 0 and flags 1 (nullable only), whatever its
            ' source. SQL Server reports each column's real nullability and other flags.
            w.Write(0UI) : w.Write(CUShort(1))
            Select Case c.Kind
                Case "nvarchar" : w.Write(CByte(&HE7)) : w.Write(If(c.Plp, &HFFFFUS, 8000US)) : w.Write(Collation)
                Case "varbinary" : w.Write(CByte(&HA5)) : w.Write(&HFFFFUS)
                Case "decimal" : w.Write({CByte(&H6A), CByte(17), c.Precision, c.Scale})
                Case Else : w.Write({CByte(If(c.Kind = "bit", &H68, If(c.Kind = "datetime", &H6F, If(c.Kind.EndsWith("int"), &H26, &H6D)))), Size(c.Kind)})
            End Select
            BVar(c.Name)
        Next
        For Each row In r.Rows
            w.Write(CByte(&HD1))
            For i = 0 To row.Length - 1
                Dim v = row(i), k = r.Columns(i).Kind, plp = k = "varbinary" OrElse r.Columns(i).Plp
                If TypeOf v Is DBNull Then
                    If plp Then w.Write(UInt64.MaxValue) Else If k = "nvarchar" Then w.Write(&HFFFFUS) Else w.Write(CByte(0))
                    Continue For
                End If
                Select Case k
                    Case "nvarchar", "varbinary"
                        Dim b = If(k = "varbinary", CType(v, Byte()), U.GetBytes(CStr(v)))
                        If plp Then w.Write(CULng(b.Length)) : w.Write(b.Length) : w.Write(b) : w.Write(0) Else w.Write(CUShort(b.Length)) : w.Write(b)
                    Case "decimal"
                        Dim bits = Decimal.GetBits(Decimal.Truncate(Math.Abs(CDec(v)) * CDec(10 ^ r.Columns(i).Scale)))
                        w.Write(CByte(17)) : w.Write(CByte(If(CDec(v) < 0, 0, 1))) : w.Write(bits(0)) : w.Write(bits(1)) : w.Write(bits(2)) : w.Write(0)
                    Case "datetime"
                        Dim t = CDate(v)
                        w.Write(CByte(8)) : w.Write(CInt((t.Date - New DateTime(1900, 1, 1)).TotalDays)) : w.Write(CUInt(Math.Min(25919999, Math.Round(t.TimeOfDay.TotalMilliseconds * 0.3))))
                    Case Else
                        w.Write(Size(k))
                        Select Case k
                            Case "bit" : w.Write(CByte(If(CBool(v), 1, 0)))
                            Case "tinyint" : w.Write(CByte(v))
                            Case "smallint" : w.Write(CShort(v))
                            Case "int" : w.Write(CInt(v))
                            Case "bigint" : w.Write(CLng(v))
                            Case "real" : w.Write(CSng(v))
                            Case Else : w.Write(CDbl(v))
                        End Select
                End Select
            Next
        Next
    End Sub

    Private Shared Function Size(kind As String) As Byte
        Select Case kind
            Case "bit", "tinyint" : Return 1
            Case "smallint" : Return 2
            Case "int", "real" : Return 4
            Case Else : Return 8
        End Select
    End Function

    Private Sub BVar(s As String)
        w.Write(CByte(s.Length)) : w.Write(U.GetBytes(s))
    End Sub

    Private Sub EnvChange(type As Byte, newValue As String, oldValue As String)
        w.Write(CByte(&HE3)) : w.Write(CUShort(3 + (newValue.Length + oldValue.Length) * 2)) : w.Write(type) : BVar(newValue) : BVar(oldValue)
    End Sub

    Private Sub Done(token As Byte, status As Integer, curCmd As UShort, count As Long)
        w.Write(token) : w.Write(CUShort(status)) : w.Write(curCmd) : w.Write(count)
    End Sub

    Private Sub ErrorToken(number As Integer, cls As Byte, msg As String)
        Dim server = "JALLEREN"
        w.Write(CByte(&HAA)) : w.Write(CUShort(4 + 1 + 1 + 2 + msg.Length * 2 + 1 + server.Length * 2 + 1 + 4))
        w.Write(number) : w.Write(CByte(1)) : w.Write(cls) : w.Write(CUShort(msg.Length)) : w.Write(U.GetBytes(msg)) : BVar(server) : w.Write(CByte(0)) : w.Write(1)
    End Sub
End Class
