Imports System.Xml
Imports DevExpress.XtraEditors

Partial Public Class voyageceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Reads a bank transfer file (root HAVALELER, one HAVALE element per transfer, each child a
    ''' column as in ceksenetxmloku: CARIKODU, STKODU, DAGKODU, TARIH, TUTAR, ACIKLAMA, MAKBUZNO ...)
    ''' into HAVALE. The Logo bank account is then picked per row in the BANKA column.
    ''' </summary>
    Public Sub havalexmloku()
        HAVALE.Columns.Clear()
        HAVALE.Rows.Clear()
        HAVALE.Columns.Add("SEC").DefaultValue = "0"
        For Each ad As String In {"TUR", "FISNO", "CARIKODU", "CARI", "STKODU", "SATICI", "DAGKODU", "TARIH", "TUTAR", "ACIKLAMA", "MAKBUZNO"}
            HAVALE.Columns.Add(ad)
        Next
        ' xmlkaydetme compares BANKA with "" on every row, so it must never be DBNull.
        HAVALE.Columns.Add("BANKA").DefaultValue = ""
        GridControl1.DataSource = Nothing
        Try
            Dim belge As New XmlDocument
            belge.XmlResolver = Nothing
            belge.Load(ceksenetxmlyolu)
            If belge.DocumentElement.Name = "HAVALELER" Then
                For Each dugum As XmlElement In belge.SelectNodes("//HAVALELER//HAVALE")
                    Dim satir As DataRow = HAVALE.NewRow
                    For Each cocuk As XmlNode In dugum.ChildNodes
                        If HAVALE.Columns.Contains(cocuk.Name) = False Then HAVALE.Columns.Add(cocuk.Name)
                        satir(cocuk.Name) = cocuk.InnerText
                    Next
                    satir("TUR") = "HAVALE"
                    HAVALE.Rows.Add(satir)
                Next
            End If
            For Each satir As DataRow In HAVALE.Rows
                satir("FISNO") = havalesifrele(satir("CARIKODU") & satir("STKODU") & satir("DAGKODU") & satir("TARIH") & satir("TUTAR") & satir("MAKBUZNO"))
                satir("SATICI") = adbul("SELECT DEFINITION_ FROM LG_SLSMAN WHERE CODE=@kod", satir("STKODU").ToString)
                satir("CARI") = adbul("SELECT DEFINITION_ FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE=@kod", satir("CARIKODU").ToString)
            Next
        Catch
            XtraMessageBox.Show("Xml Okuma Hatası." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        GridColumn15.OptionsColumn.AllowEdit = True
        GridControl1.DataSource = HAVALE
        GridControl1.Tag = "HAVALE"
    End Sub

    ''' <summary>The name (first column) of the first row the query finds for the code, or "".</summary>
    Function adbul(sorgu As String, kod As String) As String
        cmd.Connection = con
        cmd.CommandText = sorgu
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@kod", kod)
        adbul = If(cmd.ExecuteScalar(), "").ToString
        cmd.Parameters.Clear()
    End Function

    ''' <summary>
    ''' Writes each ticked transfer as a Logo incoming transfer (bank voucher type 3): the picked bank
    ''' account (BANKA) is debited and the account (CARIKODU) credited with TUTAR.
    ''' </summary>
    Public Sub havalekaydet()
        Dim writer As XmlTextWriter = Nothing
        Try
            writer = New XmlTextWriter(xmladi, System.Text.Encoding.Default)
            writer.WriteStartDocument(True)
            writer.Formatting = Formatting.Indented
            writer.Indentation = 2
            writer.WriteStartElement("BANK_VOUCHERS")
            For i = 0 To GridView1.DataRowCount - 1
                If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                    writer.WriteStartElement("BANK_VOUCHER")
                    writer.WriteAttributeString("DBOP", "INS")
                    writer.WriteElementString("TYPE", "3")
                    writer.WriteElementString("NUMBER", GridView1.GetRowCellValue(i, "FISNO").ToString)
                    writer.WriteElementString("DATE", GridView1.GetRowCellValue(i, "TARIH").ToString)
                    writer.WriteElementString("NOTES1", GridView1.GetRowCellValue(i, "ACIKLAMA").ToString)
                    writer.WriteElementString("TOTAL_DEBIT", GridView1.GetRowCellValue(i, "TUTAR").ToString)
                    writer.WriteElementString("CREATED_BY", "1")
                    writer.WriteElementString("DATE_CREATED", tarihduzelt(Now))
                    writer.WriteElementString("HOUR_CREATED", Hour(Now))
                    writer.WriteElementString("MIN_CREATED", Minute(Now))
                    writer.WriteElementString("SEC_CREATED", Second(Now))
                    writer.WriteStartElement("TRANSACTIONS")
                    writer.WriteStartElement("TRANSACTION")
                    writer.WriteElementString("TYPE", "1")
                    writer.WriteElementString("BANKACC_CODE", GridView1.GetRowCellValue(i, "BANKA").ToString)
                    writer.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(i, "CARIKODU").ToString)
                    writer.WriteElementString("DOC_NUMBER", GridView1.GetRowCellValue(i, "MAKBUZNO").ToString)
                    writer.WriteElementString("DATE", GridView1.GetRowCellValue(i, "TARIH").ToString)
                    writer.WriteElementString("DESCRIPTION", GridView1.GetRowCellValue(i, "ACIKLAMA").ToString)
                    writer.WriteElementString("SIGN", "0")
                    writer.WriteElementString("DEBIT", GridView1.GetRowCellValue(i, "TUTAR").ToString)
                    writer.WriteElementString("AMOUNT", GridView1.GetRowCellValue(i, "TUTAR").ToString)
                    writer.WriteElementString("TC_XRATE", "1")
                    writer.WriteElementString("TC_AMOUNT", GridView1.GetRowCellValue(i, "TUTAR").ToString)
                    writer.WriteElementString("SALESMAN_CODE", GridView1.GetRowCellValue(i, "STKODU").ToString)
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                    writer.WriteEndElement()
                End If
            Next
            writer.WriteEndElement()
            writer.WriteEndDocument()
            writer.Close()
            XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
        Catch
            If writer IsNot Nothing Then writer.Close()
            XtraMessageBox.Show("Xml Dosyası Oluşturma Hatası" & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Commits the bank account picked from the BANKA list to the row when the list closes.</summary>
    Private Sub RepositoryItemLookUpEdit1_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles RepositoryItemLookUpEdit1.Closed
        GridView1.PostEditor()
    End Sub

    ''' <summary>When a cell editor closes, its value is ended into the row.</summary>
    Private Sub GridView1_HiddenEditor(sender As Object, e As EventArgs) Handles GridView1.HiddenEditor
        GridView1.UpdateCurrentRow()
    End Sub
End Class
