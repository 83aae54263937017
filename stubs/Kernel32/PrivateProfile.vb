' Stand-in for Windows' kernel32 private-profile (INI file) functions, written in managed code so that
' the program's INI readers and writers work off Windows. Same call shapes as the Declare lines they
' replace: the String-buffer form fills its buffer through ByRef, the StringBuilder form appends to it.
Public Module Kernel32

    Private Function FileOf(fileName As String) As String
        Return fileName.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ' Reads the file as an ordered list of lines; a missing file gives an empty list.
    Private Function LinesOf(fileName As String) As List(Of String)
        Dim f = FileOf(fileName)
        If Not File.Exists(f) Then Return New List(Of String)
        Return New List(Of String)(File.ReadAllLines(f, Encoding.UTF8))
    End Function

    Private Function SectionOf(line As String) As String
        Dim t = line.Trim()
        If t.StartsWith("[") AndAlso t.EndsWith("]") Then Return t.Substring(1, t.Length - 2).Trim()
        Return Nothing
    End Function

    Private Function Lookup(section As String, key As String, defaultValue As String, fileName As String) As String
        Dim inSection = False
        For Each line In LinesOf(fileName)
            Dim s = SectionOf(line)
            If s IsNot Nothing Then
                inSection = String.Equals(s, section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection Then
                Dim eq = line.IndexOf("="c)
                If eq > 0 AndAlso String.Equals(line.Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Dim v = line.Substring(eq + 1).Trim()
                    If v.Length >= 2 AndAlso ((v.StartsWith("""") AndAlso v.EndsWith("""")) OrElse (v.StartsWith("'") AndAlso v.EndsWith("'"))) Then
                        v = v.Substring(1, v.Length - 2)
                    End If
                    Return v
                End If
            End If
        Next
        Return If(defaultValue, "")
    End Function

    Public Function GetPrivateProfileString(lpAppName As String, lpKeyName As String, lpDefault As String, ByRef lpReturnedString As String, nSize As Integer, lpFileName As String) As Integer
        Dim v = Lookup(lpAppName, lpKeyName, lpDefault, lpFileName)
        If v.Length > nSize - 1 Then v = v.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString = v & New String(" "c, Math.Max(nSize - v.Length, 0))
        Return v.Length
    End Function

    Public Function GetPrivateProfileString(lpAppName As String, lpKeyName As String, lpDefault As String, lpReturnedString As StringBuilder, nSize As Integer, lpFileName As String) As Integer
        Dim v = Lookup(lpAppName, lpKeyName, lpDefault, lpFileName)
        If v.Length > nSize - 1 Then v = v.Substring(0, Math.Max(nSize - 1, 0))
        lpReturnedString.Length = 0
        lpReturnedString.Append(v)
        Return v.Length
    End Function

    ' Sets key=value in [section], adding the section or key where missing; a Nothing value removes the key
    ' and a Nothing key removes the whole section. Returns nonzero on success, as Windows does.
    Public Function WritePrivateProfileString(lpApplicationName As String, lpKeyName As String, lpString As String, lpFileName As String) As Integer
        Try
            Dim lines = LinesOf(lpFileName)
            Dim start = -1, finish = lines.Count
            For i = 0 To lines.Count - 1
                Dim s = SectionOf(lines(i))
                If s Is Nothing Then Continue For
                If start >= 0 Then finish = i : Exit For
                If String.Equals(s, lpApplicationName, StringComparison.OrdinalIgnoreCase) Then start = i
            Next
            If lpKeyName Is Nothing Then
                If start >= 0 Then lines.RemoveRange(start, finish - start)
            Else
                If start < 0 Then
                    If lpString Is Nothing Then Return 1
                    lines.Add("[" & lpApplicationName & "]")
                    start = lines.Count - 1
                    finish = lines.Count
                End If
                Dim found = -1
                For i = start + 1 To finish - 1
                    Dim eq = lines(i).IndexOf("="c)
                    If eq > 0 AndAlso String.Equals(lines(i).Substring(0, eq).Trim(), lpKeyName, StringComparison.OrdinalIgnoreCase) Then found = i : Exit For
                Next
                If lpString Is Nothing Then
                    If found >= 0 Then lines.RemoveAt(found)
                ElseIf found >= 0 Then
                    lines(found) = lpKeyName & "=" & lpString
                Else
                    Dim at = finish
                    While at > start + 1 AndAlso lines(at - 1).Trim() = ""
                        at -= 1
                    End While
                    lines.Insert(at, lpKeyName & "=" & lpString)
                End If
            End If
            File.WriteAllLines(FileOf(lpFileName), lines, New UTF8Encoding(False))
            Return 1
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
    End Function
End Module
