Public Class SOLRETORHelper

    ''' <summary>
    ''' Collapses every run of spaces to exactly count spaces and drops leading and trailing ones,
    ''' e.g. "  A   B C " with count 1 gives "A B C".
    ''' </summary>
    Public Shared Function ClearWhiteSpaces(value As String, count As Integer)
        Dim splitted() As String = value.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Return String.Join("".PadLeft(count, " "), splitted)
    End Function


    Public Shared Function ClearBrackets(element As XElement, contains As String) As String
        Try
            ' Takes the first child whose own first child contains the marker, and returns its
            ' text after "] "; no match or any other failure returns "".
            Dim value As String = element.Elements.Where(Function(x) x.Elements.ElementAtOrDefault(0).Value.Contains(contains)).Elements.ElementAtOrDefault(0).Value
            Return value.Substring(value.IndexOf("]"c) + 2)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Shared Function Substring(value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Substring(value.IndexOf("]"c) + 2)
    End Function

    ''' <summary>
    ''' Cuts into 50-character pieces; the first piece that would run past the end takes the rest
    ''' and stops, so 120 characters give 50, 50, 20; past 200 characters the rest is dropped.
    ''' </summary>
    Public Shared Function SplitAs50Chars(value As String) As String()
        Dim result(3) As String
        For i = 0 To 3
            Dim startIndex As Integer = i * 50
            If startIndex + 50 > value.Length Then
                result(i) = value.Substring(startIndex)
                Exit For
            End If
            result(i) = value.Substring(startIndex, 50)
        Next
        Return result
    End Function

End Class
