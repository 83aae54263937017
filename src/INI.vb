''' <summary>
''' Reads and writes named values in sections of an INI file through the Windows profile-string
''' functions; Read hands over a 255-character buffer and keeps only as many characters as the call
''' reports copying.
''' </summary>
Public Class INI



    Public Shared Function Write(ByVal iniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamVal As String) As Integer
        Write = WritePrivateProfileString(Section, ParamName, ParamVal, iniFileName)
    End Function

    Public Shared Function Read(ByVal IniFileName As String, ByVal Section As String, ByVal ParamName As String, ByVal ParamDefault As String) As String
        Dim ParamVal As String
        Dim Length As Integer
        ParamVal = Space$(255)
        Length = GetPrivateProfileString(Section, ParamName, ParamDefault, ParamVal, Len(ParamVal), IniFileName)
        Read = ParamVal.Substring(0, Length)
    End Function
End Class
