''' <summary>
''' Exposes a fixed set of string settings as shared properties, each stored under its own key in
''' the SETTINGS section of one INI file in the executable's folder. Each getter and setter first
''' calls Check so the file exists, then passes the file path, section and key to INI.Read or
''' INI.Write. The class keeps no values in memory, so every property access calls INI afresh. The
''' shared file path is the only state the members share.
''' </summary>
Public Class OBVAVOSettings

    ''' <summary>
    ''' Declared before _filePath because shared initialisers run in textual order. Moving this line
    ''' below would build the path without a file name. Reassigning it later does not update
    ''' _filePath.
    ''' </summary>
    Private Shared _fileName As String = "kbbsettings.ini"

    ''' <summary>
    ''' Built from the executable's startup folder rather than the current directory, so the same
    ''' file is used however the program is launched.
    ''' </summary>
    Private Shared _filePath As String = Application.StartupPath & "\" & _fileName

    Public Shared Property MASTER_CODE As String
        Set(value As String)
            ' Check runs first so the file exists before INI.Write is called. Every property in
            ' this class repeats this pattern.
            Check()
            Call INI.Write(_filePath, "SETTINGS", "MASTER_CODE", value)
        End Set
        Get
            Check()
            ' The trailing empty string is passed to INI.Read as its default argument, and every
            ' getter here passes the same one.
            Return INI.Read(_filePath, "SETTINGS", "MASTER_CODE", "")
        End Get
    End Property

    Public Shared Property STOPAJ As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "STOPAJ", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "STOPAJ", "")
        End Get
    End Property

    Public Shared Property SSDF As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "SSDF", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "SSDF", "")
        End Get
    End Property

    Public Shared Property BAGKUR As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "BAGKUR", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "BAGKUR", "")
        End Get
    End Property

    Public Shared Property BORSA As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "BORSA", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "BORSA", "")
        End Get
    End Property

    Public Shared Property KOMISYON As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "KOMISYON", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "KOMISYON", "")
        End Get
    End Property

    Public Shared Property KOMKDV As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "KOMKDV", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "KOMKDV", "")
        End Get
    End Property

    ''' <summary>
    ''' EK1 through EK5 are independent keys, each read and written on its own. Nothing in this
    ''' class links them.
    ''' </summary>
    Public Shared Property EK1 As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "EK1", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "EK1", "")
        End Get
    End Property

    Public Shared Property EK2 As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "EK2", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "EK2", "")
        End Get
    End Property

    Public Shared Property EK3 As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "EK3", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "EK3", "")
        End Get
    End Property

    Public Shared Property EK4 As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "EK4", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "EK4", "")
        End Get
    End Property


    Public Shared Property EK5 As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "EK5", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "EK5", "")
        End Get
    End Property

    ''' <summary>
    ''' The key string matches the property name. Changing either key string would stop reading
    ''' values already saved under the old key.
    ''' </summary>
    Public Shared Property UNITSET As String
        Set(value As String)
            Check()
            Call INI.Write(_filePath, "SETTINGS", "UNITSET", value)
        End Set
        Get
            Check()
            Return INI.Read(_filePath, "SETTINGS", "UNITSET", "")
        End Get
    End Property

    Private Shared Sub Check()
        If System.IO.File.Exists(_filePath) = False Then
            ' File.Create returns an open stream. Close releases it at once so this handle does
            ' not stay open on the file that the INI calls then use.
            System.IO.File.Create(_filePath).Close()
        End If
    End Sub

End Class
