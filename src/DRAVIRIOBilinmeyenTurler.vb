''' <summary>
''' Lists the {code, text} rows it is given: codes missing in Logo, faulty invoices or unknown
''' invoice types, as SOLRETORXmlReader hands them on.
''' </summary>
Public Class DRAVIRIOBilinmeyenTurler

    Public Sub New(liste As List(Of String()))
        InitializeComponent()
        Dim table As New DataTable
        table.Columns.Add("Kod")
        table.Columns.Add("Açıklama")
        For Each satir In liste
            table.Rows.Add(satir(0), satir(1))
        Next
        GridControl1.DataSource = table
    End Sub

End Class
