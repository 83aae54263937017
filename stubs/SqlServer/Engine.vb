' SQL Server stand-in: runs T-SQL statements on a SQLite file after a few plain rewrites, and gives back
' each statement's rows (with SQL Server column types), its row count, or its error as SQL Server would.
Imports System.Data.SQLite
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Public Class Column
    Public Name, Kind As String   ' Kind: nvarchar int smallint tinyint bigint float real datetime bit decimal varbinary
    Public Precision As Byte = 18, Scale As Byte = 0
    Public Plp As Boolean         ' a value over 4000 characters: sent as nvarchar(max)
End Class

Public Class Result
    Public Columns As List(Of Column)          ' Nothing when the statement returns no rows
    Public Rows As New List(Of Object())
    Public Count As Long = -1                   ' rows touched by INSERT/UPDATE/DELETE, -1 for none
    Public CurCmd As UShort = &HC1US            ' SQL Server's token for SELECT/INSERT/DELETE/UPDATE
    Public ErrNumber As Integer                 ' non-zero: the statement failed
    Public ErrText As String
End Class

Public Module Engine
    Public Function Open(file As String, create As Boolean) As SQLiteConnection
        Dim c As New SQLiteConnection("Data Source=" & file & ";Pooling=False;Default Timeout=30;FailIfMissing=" & (Not create).ToString())
        c.Open()
        Return c
    End Function

    Public Sub Exec(db As SQLiteConnection, sql As String)
        Using cmd As New SQLiteCommand(sql, db) : cmd.ExecuteNonQuery() : End Using
    End Sub

    ' Splits a batch into statements (';' or a GO line outside quotes, comments dropped); string
    ' literals are masked as \u0001n\u0001 ('' as \u0002) while the T-SQL rewrites run, then put back.
    Public Function Statements(sql As String) As List(Of String)
        Dim list As New List(Of String), lits As New List(Of String), cur As New StringBuilder
        Dim i = 0
        While i < sql.Length
            Dim ch = sql(i)
            If ch = "'"c Then
                Dim j = i + 1
                While j < sql.Length AndAlso Not (sql(j) = "'"c AndAlso (j + 1 >= sql.Length OrElse sql(j + 1) <> "'"c))
                    j += If(sql(j) = "'"c, 2, 1)
                End While
                lits.Add(sql.Substring(i, Math.Min(j + 1, sql.Length) - i))
                cur.Append(If(lits.Last() = "''", ChrW(2), ChrW(1) & (lits.Count - 1) & ChrW(1)))
                i = j + 1
            ElseIf ch = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf : i += 1 : End While
            ElseIf ch = ";"c Then
                list.Add(cur.ToString()) : cur.Clear() : i += 1
            Else
                cur.Append(ch) : i += 1
            End If
        End While
        list.Add(cur.ToString())
        Dim outList As New List(Of String)
        For Each part In list
            ' GO belongs to SQL Server's client tools, and the server itself rejects it as a
            ' syntax error; here a line holding only GO splits the batch.
            For Each s In Regex.Split(part, "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                s = Rewrite(s.Trim())
                If s <> "" Then outList.Add(Regex.Replace(s, ChrW(1) & "(\d+)" & ChrW(1), Function(m) lits(CInt(m.Groups(1).Value))).Replace(ChrW(2), "''"))
            Next
        Next
        Return outList
    End Function

    Private ReadOnly Rules As String(,) = {
        {"\bWITH\s*\(\s*NOLOCK\s*\)", ""},
        {"\bN(?=[" & ChrW(1) & ChrW(2) & "])", ""},
        {"\bISNULL\s*\(", "IFNULL("},
        {"\bGETDATE\s*\(\s*\)", "strftime('%Y-%m-%d %H:%M:%f','now','localtime')"},
        {"\bYEAR\s*\(([^()]*)\)", "CAST(strftime('%Y',$1) AS INTEGER)"},
        {"\bSCOPE_IDENTITY\s*\(\s*\)|@@IDENTITY\b", "last_insert_rowid()"},
        {"\bINT(EGER)?\s+IDENTITY\s*(\(\s*\d+\s*,\s*\d+\s*\))?\s+(NOT\s+NULL\s+)?PRIMARY\s+KEY", "INTEGER PRIMARY KEY"}}

    Private Function Rewrite(s As String) As String
        For r = 0 To Rules.GetLength(0) - 1
            s = Regex.Replace(s, Rules(r, 0), Rules(r, 1), RegexOptions.IgnoreCase)
        Next
        s = EmptyAsZero(s, ChrW(2))
        ' Only a TOP at the very start becomes a trailing LIMIT, so SELECT TOP (5) a FROM t gives
        ' SELECT a FROM t LIMIT 5; a TOP inside a subquery stays as it is.
        Dim top = Regex.Match(s, "^(SELECT\s+(DISTINCT\s+)?)TOP\s*\(?\s*(\d+)\s*\)?\s*", RegexOptions.IgnoreCase)
        If top.Success Then s = top.Groups(1).Value & s.Substring(top.Length) & " LIMIT " & top.Groups(3).Value
        Return s.Trim()
    End Function

    ' SQL Server compares '' (a literal, or a parameter holding it) with a number column as 0: each
    ' "col = ''" after WHERE matches 0 in a column that holds numbers.
    Private Function EmptyAsZero(s As String, empty As String) As String
        Dim w = Regex.Match(s, "\bWHERE\b", RegexOptions.IgnoreCase)
        If Not w.Success Then Return s
        Return s.Substring(0, w.Index) & Regex.Replace(s.Substring(w.Index), "([\w.\[\]]+)\s*=\s*" & Regex.Escape(empty) & "(?!\w)",
                                                       "$1 = CASE WHEN typeof($1) IN ('integer', 'real') THEN 0 ELSE '' END")
    End Function

    ' Runs every statement of the batch; stops at the first that fails (its Result carries the error).
    Public Function Run(db As SQLiteConnection, sql As String, params As List(Of KeyValuePair(Of String, Object))) As List(Of Result)
        Dim results As New List(Of Result)
        For Each stmt In Statements(sql)
            Dim res As New Result
            ' SET NOCOUNT ON is ignored along with the other SET options, so INSERT, UPDATE and
            ' DELETE counts still come back where SQL Server would leave them out.
            results.Add(res)
            ' SET options (DATEFORMAT, ARITHABORT, NO_BROWSETABLE, NOCOUNT ...) are accepted and ignored.
            If Regex.IsMatch(stmt, "^SET\s", RegexOptions.IgnoreCase) Then Continue For
            For Each p In If(params, New List(Of KeyValuePair(Of String, Object))).Where(Function(x) TypeOf x.Value Is String AndAlso CStr(x.Value) = "")
                stmt = EmptyAsZero(stmt, p.Key)
            Next
            Try
                Using cmd As New SQLiteCommand(stmt, db)
                    For Each p In If(params, New List(Of KeyValuePair(Of String, Object)))
                        If stmt.IndexOf(p.Key, StringComparison.OrdinalIgnoreCase) >= 0 Then cmd.Parameters.AddWithValue(p.Key, ToSqlite(p.Value))
                    Next
                    Using rd = cmd.ExecuteReader()
                        If rd.FieldCount > 0 Then
                            res.Columns = New List(Of Column)
                            For i = 0 To rd.FieldCount - 1
                                res.Columns.Add(New Column With {.Name = rd.GetName(i), .Kind = KindOf(rd.GetDataTypeName(i))})
                                Dim m = Regex.Match(rd.GetDataTypeName(i), "\((\d+)\s*(,\s*(\d+))?\)")
                                If m.Success Then res.Columns(i).Precision = CByte(Math.Min(38, CInt(m.Groups(1).Value))) : res.Columns(i).Scale = CByte(Val(m.Groups(3).Value))
                            Next
                            While rd.Read()
                                Dim row(rd.FieldCount - 1) As Object
                                For i = 0 To rd.FieldCount - 1
                                    Try
                                        row(i) = rd.GetValue(i)
                                    Catch ex As FormatException
                                        row(i) = rd.GetString(i)
                                    End Try
                                Next
                                res.Rows.Add(row)
                            End While
                            res.Count = res.Rows.Count
                            Typed(res)
                        ElseIf Regex.IsMatch(stmt, "^(INSERT|UPDATE|DELETE)\s", RegexOptions.IgnoreCase) Then
                            res.Count = rd.RecordsAffected
                            res.CurCmd = CUShort(Array.IndexOf({"INSERT", "DELETE", "UPDATE"}, stmt.Substring(0, 6).ToUpperInvariant()) + &HC3)
                        End If
                    End Using
                End Using
            Catch ex As Exception
                Dim msg = ex.Message.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Last().Trim()
                Dim m = Regex.Match(msg, "^no such (table|column): (\S+)")
                If m.Success AndAlso m.Groups(1).Value = "table" Then
                    res.ErrNumber = 208 : res.ErrText = "Invalid object name '" & m.Groups(2).Value & "'."
                ElseIf m.Success Then
                    res.ErrNumber = 207 : res.ErrText = "Invalid column name '" & m.Groups(2).Value.Split("."c).Last() & "'."
                ElseIf msg.Contains("UNIQUE constraint failed") Then
                    ' A duplicate in a unique index also gets 2627 here, whereas SQL Server
                    ' reports 2601 for an index and keeps 2627 for a PRIMARY KEY or UNIQUE
                    ' constraint.
                    res.ErrNumber = 2627 : res.ErrText = "Violation of PRIMARY KEY or UNIQUE constraint: " & msg
                Else
                    ' Every other SQLite failure, whatever its cause, becomes 102, which SQL
                    ' Server uses only for incorrect syntax.
                    res.ErrNumber = 102 : res.ErrText = msg
                End If
                Exit For
            End Try
        Next
        Return results
    End Function

    Private Function KindOf(decl As String) As String
        Dim t = Regex.Replace(decl.ToLowerInvariant(), "\(.*", "").Trim()
        If t.Contains("char") OrElse t.Contains("text") Then Return "nvarchar"
        If t.Contains("date") Then Return "datetime"
        If t = "integer" Then Return "int"
        If {"int", "smallint", "tinyint", "bigint", "bit", "float", "real"}.Contains(t) Then Return t
        ' Money and smallmoney columns are sent as decimal here, not as SQL Server's money types.
        If {"decimal", "numeric", "money", "smallmoney"}.Contains(t) Then Return "decimal"
        If t.Contains("binary") OrElse t = "image" OrElse t = "blob" Then Return "varbinary"
        Return Nothing
    End Function

    ' Columns without a known declared type take theirs from the first value; every value is then
    ' turned into its column's .NET type.
    Private Sub Typed(res As Result)
        For c0 = 0 To res.Columns.Count - 1
            Dim c = c0, col = res.Columns(c)
            If col.Kind Is Nothing Then
                Dim v = res.Rows.Select(Function(r) r(c)).FirstOrDefault(Function(x) Not TypeOf x Is DBNull)
                col.Kind = If(TypeOf v Is Long OrElse TypeOf v Is Integer OrElse TypeOf v Is Short,
                    If(res.Rows.All(Function(r) TypeOf r(c) Is DBNull OrElse Math.Abs(CDec(r(c))) <= Integer.MaxValue), "int", "bigint"),
                    If(TypeOf v Is Double, "float", If(TypeOf v Is Decimal, "decimal", If(TypeOf v Is DateTime, "datetime",
                    If(TypeOf v Is Boolean, "bit", If(TypeOf v Is Byte(), "varbinary", "nvarchar"))))))
                If col.Kind = "decimal" Then col.Scale = 4
            End If
            If col.Kind = "decimal" AndAlso col.Precision < col.Scale Then col.Precision = 38
            For Each r In res.Rows
                If TypeOf r(c) Is DBNull Then Continue For
                Dim v = r(c)
                Select Case col.Kind
                    Case "nvarchar" : r(c) = If(TypeOf v Is DateTime, CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff"), Convert.ToString(v, CultureInfo.InvariantCulture))
                        If CStr(r(c)).Length > 4000 Then col.Plp = True
                    Case "int" : r(c) = Convert.ToInt32(v, CultureInfo.InvariantCulture)
                    Case "smallint" : r(c) = Convert.ToInt16(v, CultureInfo.InvariantCulture)
                    Case "tinyint" : r(c) = Convert.ToByte(v, CultureInfo.InvariantCulture)
                    Case "bigint" : r(c) = Convert.ToInt64(v, CultureInfo.InvariantCulture)
                    Case "float" : r(c) = Convert.ToDouble(v, CultureInfo.InvariantCulture)
                    Case "real" : r(c) = Convert.ToSingle(v, CultureInfo.InvariantCulture)
                    Case "decimal" : r(c) = Math.Round(Convert.ToDecimal(v, CultureInfo.InvariantCulture), col.Scale)
                    Case "bit" : r(c) = If(TypeOf v Is String, v = "1" OrElse String.Equals(v, "true", StringComparison.OrdinalIgnoreCase), Convert.ToBoolean(v))
                    Case "datetime" : r(c) = If(TypeOf v Is String, ParseDate(v), Convert.ToDateTime(v))
                    Case "varbinary" : r(c) = If(TypeOf v Is Byte(), v, Encoding.UTF8.GetBytes(Convert.ToString(v, CultureInfo.InvariantCulture)))
                End Select
            Next
        Next
    End Sub

    ' Dates are kept as ISO text; other text is read day first, as under the program's SET DATEFORMAT dmy.
    Private Function ParseDate(s As String) As DateTime
        If Regex.IsMatch(s, "^\d{4}-") Then Return DateTime.Parse(s, CultureInfo.InvariantCulture)
        Return DateTime.Parse(s, CultureInfo.GetCultureInfo("tr-TR"))
    End Function

    Private Function ToSqlite(v As Object) As Object
        ' Times keep whole milliseconds here, whereas SQL Server's datetime rounds them to .000,
        ' .003 or .007 of a second.
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff")
        ' A Decimal parameter is stored as Double and keeps about 15 significant digits, while SQL
        ' Server's decimal keeps the exact value up to 38 digits.
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
        Return v
    End Function
End Module
