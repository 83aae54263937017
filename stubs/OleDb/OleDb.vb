' Stand-in for the Jet OLE DB provider (Windows only), compiled into JALLEREN off Windows in place of
' System.Data.OleDb's classes, with only what the Kooperatif Birliği screen's "Excel Aç" calls. It reads
' an .xls workbook as Jet does with "Extended Properties=Excel 8.0": "SELECT * FROM [name$]" gives the
' sheet "name", its first row the column names (empty or repeated ones become F1, F2, ... by position),
' every later row one DataRow; text as String, numbers as Double, empty cells as DBNull. The reading is
' handed on to ExcelDataReader.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly DataSource As String

        Public Sub New(connectionString As String)
            For Each parca In connectionString.Split(";"c)
                Dim i = parca.IndexOf("="c)
                If i > 0 AndAlso parca.Substring(0, i).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then DataSource = parca.Substring(i + 1).Trim()
            Next
        End Sub

        Public Sub Open()
            If Not IO.File.Exists(DataSource) Then Throw New IO.FileNotFoundException("The workbook '" & DataSource & "' does not exist.", DataSource)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property CommandText As String

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly komut As OleDbCommand

        Public Sub New(command As OleDbCommand)
            komut = command
        End Sub

        ''' <summary>Fills the table with the sheet the command's "SELECT * FROM [name$]" names; returns the row count.</summary>
        Public Function Fill(dataTable As DataTable) As Integer
            Dim m = Text.RegularExpressions.Regex.Match(komut.CommandText, "^\s*SELECT\s+\*\s+FROM\s+\[([^\]]+)\$\]\s*$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New InvalidOperationException("Only SELECT * FROM [sheet$] is supported: " & komut.CommandText)
            Dim sayfa = m.Groups(1).Value
            Dim dosya = komut.Connection.DataSource
            Using akim = IO.File.Open(dosya, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
                  okuyucu = ExcelDataReader.ExcelReaderFactory.CreateReader(akim)
                Do
                    If String.Equals(okuyucu.Name, sayfa, StringComparison.OrdinalIgnoreCase) Then Return SayfaOku(okuyucu, dataTable)
                Loop While okuyucu.NextResult()
            End Using
            Throw New InvalidOperationException("The workbook '" & dosya & "' has no sheet named '" & sayfa & "'.")
        End Function

        Private Shared Function SayfaOku(okuyucu As ExcelDataReader.IExcelDataReader, dataTable As DataTable) As Integer
            Dim satirlar As New List(Of Object())
            While okuyucu.Read()
                Dim hucreler(okuyucu.FieldCount - 1) As Object
                okuyucu.GetValues(hucreler)
                satirlar.Add(hucreler)
            End While
            If satirlar.Count = 0 Then Return 0
            Dim sutunSayisi = satirlar.Max(Function(s) s.Length)
            For i = 0 To sutunSayisi - 1
                Dim ad = If(i < satirlar(0).Length AndAlso satirlar(0)(i) IsNot Nothing, Convert.ToString(satirlar(0)(i)), "")
                If ad = "" OrElse dataTable.Columns.Contains(ad) Then ad = "F" & (i + 1)
                dataTable.Columns.Add(ad, GetType(Object))
            Next
            For Each s In satirlar.Skip(1)
                Dim r = dataTable.NewRow()
                For i = 0 To s.Length - 1
                    r(i) = If(s(i) Is Nothing, DBNull.Value, s(i))
                Next
                dataTable.Rows.Add(r)
            Next
            Return satirlar.Count - 1
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
