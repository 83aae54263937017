Imports SOLRETOR.Core

Namespace Global.SOLRETOR.Transfer.CurrentAccount

    ''' <summary>
    ''' An account card as Logo's AR_AP import record; the names are its element names.
    ''' </summary>
    Public Class ARP
        Public Property SELECTED As Boolean
        Public Property ACCOUNT_TYPE As Integer
        Public Property CODE As String
        Public Property TITLE As String
        Public Property ADDRESS1 As String
        Public Property CITY As String
        Public Property COUNTRY_CODE As String
        Public Property COUNTRY As String
        Public Property TELEPHONE1 As String
        Public Property E_MAIL As String
        Public Property TAX_ID As String
        Public Property TAX_OFFICE As String
        Public Property TCKNO As String
    End Class

    Public Class ARPManager
        Private ReadOnly _list As New List(Of ARP)

        Public Sub Add(arp As ARP)
            _list.Add(arp)
        End Sub

        Public Function ConvertToDataTable() As DataTable
            Return _list.List2DataTable()
        End Function

        ''' <summary>
        ''' Takes the grid's table from ConvertToDataTable back, row by row: ticks and edits alike.
        ''' </summary>
        Public Sub SetSelected(table As DataTable)
            For i = 0 To Math.Min(table.Rows.Count, _list.Count) - 1
                For Each c As DataColumn In table.Columns
                    Dim p = GetType(ARP).GetProperty(c.ColumnName)
                    If p IsNot Nothing AndAlso Not IsDBNull(table.Rows(i)(c)) Then p.SetValue(_list(i), table.Rows(i)(c), Nothing)
                Next
            Next
        End Sub

        ''' <summary>
        ''' Writes the selected cards as Logo AR_APS; a card with a TC number is marked as a person.
        ''' </summary>
        Public Sub SaveAsXML(fileName As String)
            LogoXml.Kaydet(New XElement("AR_APS", _list.Where(Function(a) a.SELECTED).Select(Function(a) New XElement("AR_AP",
                New XAttribute("DBOP", "INS"),
                New XElement("ACCOUNT_TYPE", a.ACCOUNT_TYPE),
                LogoXml.Eleman("CODE", a.CODE),
                LogoXml.Eleman("TITLE", a.TITLE),
                LogoXml.Eleman("ADDRESS1", a.ADDRESS1),
                LogoXml.Eleman("CITY", a.CITY),
                LogoXml.Eleman("COUNTRY_CODE", a.COUNTRY_CODE),
                LogoXml.Eleman("COUNTRY", a.COUNTRY),
                LogoXml.Eleman("TELEPHONE1", a.TELEPHONE1),
                LogoXml.Eleman("E_MAIL", a.E_MAIL),
                LogoXml.Eleman("TAX_ID", a.TAX_ID),
                LogoXml.Eleman("TAX_OFFICE", a.TAX_OFFICE),
                LogoXml.Eleman("TCKNO", a.TCKNO),
                If(String.IsNullOrEmpty(a.TCKNO), Nothing, New XElement("PERSCOMPANY", 1))))), fileName)
        End Sub
    End Class

End Namespace
