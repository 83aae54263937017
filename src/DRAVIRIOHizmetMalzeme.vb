Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Xml.Linq
Imports System.Data.SQLite
Imports SOLRETOR.LOGOEslestirme

Public Class DRAVIRIOHizmetMalzeme


    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Xml Dosyası | *.xml"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim xDoc = XDocument.Load(ofd.FileName)
            Dim hizmetleri As New Turler.HizmetKartlari(SOLRETORXmlReader.ConnectionString, sqlservermodul.firma.Split("-"c)(0))
            Dim malzemeleri As New Turler.MalzemeKartlari(SOLRETORXmlReader.ConnectionString, sqlservermodul.firma.Split("-"c)(0))

            Dim table As New DataTable
            table.Columns.Add("Selected", System.Type.GetType("System.Boolean"))
            table.Columns.Add("TYPE")
            table.Columns.Add("TYPE_NAME")
            table.Columns.Add("CODE")
            table.Columns.Add("CODE_NAME")
            table.Columns.Add("UNIT_BASE")
            table.Columns.Add("UNIT_CODE")
            table.Columns.Add("UNIT")
            table.Columns.Add("KDV")
            table.Columns.Add("AddTaxCode")

            Dim hizmetunit = GetUnits("UnitHizmet")
            Dim malzemeunit = GetUnits("UnitMalzeme")

            Dim bosluktemizlepasifmi = StokAyarlar.BoslukTemizle
            Dim bosluktemziadet As Integer = StokAyarlar.BoslukTemizleAdet
            Dim addTaxIcinSettings = StokAyarlar.GetAddTaxCode
            Dim kullanacagimizTable As DataTable
            'XML de ki modul koduna gore malzeme ve hizmet ayrimi yapiliyor 

            For Each invoice In xDoc.Root.Elements


                Dim newRow As DataRow = table.NewRow
                Dim modulKodu As XElement = invoice.Descendants("DOCUMENT_MODUL_CODE")(0)

                If modulKodu.Value = "BSSAF" Then
                    Dim aracVinNo = invoice.Descendants("VALUE").Where(Function(x) x.Value.Contains("[Araç Vin No]")).FirstOrDefault
                    If aracVinNo IsNot Nothing Then
                        newRow("TYPE_NAME") = "Malzeme"
                        kullanacagimizTable = malzemeunit
                        Dim tokens = If(aracVinNo.Value(0) = "#"c, aracVinNo.Value.Substring(15), aracVinNo.Value.Substring(14))
                        'bosluklar temizlenmesi gerekiyorsa burada temizlik yapılacak.
                        If bosluktemizlepasifmi Then
                            tokens = SOLRETORHelper.ClearWhiteSpaces(tokens, bosluktemziadet)
                        End If

                        If malzemeleri.KontrolEt(tokens) = True Then Continue For

                        newRow("Selected") = True
                        newRow("CODE") = tokens

                        newRow("CODE_NAME") = invoice.Descendants("NAME")(0).Value
                        newRow("UNIT_BASE") = invoice.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value
                        newRow("UNIT_CODE") = GetUnitCode(kullanacagimizTable, newRow("UNIT_BASE"))(0)
                        newRow("UNIT") = GetUnitCode(kullanacagimizTable, invoice.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value)(1)
                        newRow("KDV") = invoice.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL")(1).Element("PERCENT").Value


                        newRow("AddTaxCode") = addTaxIcinSettings
                        Dim isexist = From r As DataRow In table.Rows
                                      Where
                                          r("TYPE_NAME") = newRow("TYPE_NAME") And
                                          r("CODE") = newRow("CODE")
                                      Select r


                        If isexist.ToList.Count = 0 Then table.Rows.Add(newRow)
                    End If
                    Continue For
                ElseIf modulKodu.Value = "BSSGD" Or modulKodu.Value = "BSSHF" Then
                    newRow("TYPE_NAME") = "Hizmet"
                    kullanacagimizTable = malzemeunit
                    Dim aracVinNo = invoice.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Elements()(0).Value.Contains("[VIN No]")).First.Elements()(0)
                    Dim aracBilgileri = invoice.Elements("_-FO_-EF_HEADERNOTE").Where(Function(x) x.Elements()(0).Value.Contains("[Araç Bilgileri]")).First.Elements()(0)

                    'BSSGD işlemleri 
                    Dim vinNoValue As String = SOLRETORHelper.Substring(aracVinNo.Value)
                    vinNoValue = vinNoValue.Substring(vinNoValue.Length - 7) 'Sonudaki 7 salt rakami almak icin.

                    Dim aracBilgileriValue As String = SOLRETORHelper.Substring(aracBilgileri.Value)

                    'bosluklar temizlenmesi gerekiyorsa burada temizlik yapılacak.
                    If bosluktemizlepasifmi Then
                        vinNoValue = SOLRETORHelper.ClearWhiteSpaces(vinNoValue, bosluktemziadet)
                    End If

                    If hizmetleri.KontrolEt(vinNoValue) = True Then Continue For

                    newRow("Selected") = True
                    newRow("CODE") = vinNoValue


                    newRow("CODE_NAME") = aracBilgileriValue

                    newRow("UNIT_BASE") = "ADET"
                    newRow("UNIT_CODE") = "ADET"
                    newRow("UNIT") = "ADET"
                    newRow("KDV") = invoice.Element("_-FO_-EF_TAXTOTAL").Elements("_-FO_-EF_TAXSUBTOTAL")(0).Element("PERCENT").Value

                    If table.AsEnumerable.Any(Function(x) x("TYPE_NAME") = newRow("TYPE_NAME") And x("CODE") = newRow("CODE")) = False Then table.Rows.Add(newRow)

                    Continue For

                Else

                    Dim aracIndirimKodu = invoice.Descendants("VALUE").Where(Function(x) x.Value.Contains("[İndirim Kodu]")).FirstOrDefault
                    If aracIndirimKodu IsNot Nothing Then
                        newRow("TYPE_NAME") = "Malzeme"
                        kullanacagimizTable = malzemeunit
                        Dim tokens = If(aracIndirimKodu.Value(0) = "#"c, aracIndirimKodu.Value.Substring(16), aracIndirimKodu.Value.Substring(15))

                        Dim indirimAdi As String = String.Empty
                        Dim indirimKodu As String = String.Empty

                        Dim index = tokens.IndexOf("-"c)
                        indirimKodu = tokens.Substring(0, index)
                        indirimAdi = tokens.Substring(index + 1)
                        If bosluktemizlepasifmi Then
                            indirimKodu = SOLRETORHelper.ClearWhiteSpaces(indirimKodu, bosluktemziadet)
                        End If

                        If malzemeleri.KontrolEt(indirimKodu) = True Then Continue For

                        newRow("Selected") = True
                        newRow("CODE") = indirimKodu

                        newRow("CODE_NAME") = indirimAdi
                        newRow("UNIT_BASE") = "ADET"
                        newRow("UNIT_CODE") = "ADET"
                        newRow("UNIT") = "ADET"

                        newRow("KDV") = invoice.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("PERCENT").Value

                        Dim isexist = From r As DataRow In table.Rows
                                      Where
                                          r("TYPE_NAME") = newRow("TYPE_NAME") And
                                          r("CODE") = newRow("CODE")
                                      Select r


                        If isexist.ToList.Count = 0 Then table.Rows.Add(newRow)

                    End If
                    Continue For

                End If


            Next

            For Each row As XElement In xDoc.Descendants("_-ISISTR_-EF_INVOICELINE")
                Dim newRow As DataRow = table.NewRow

                If row.Element("BUYERSITEMIDENTIFICATION") Is Nothing Then

                    Dim aracVinNo = row.Descendants("VALUE").Where(Function(x) x.Value.Contains("[Araç Vin No]")).FirstOrDefault
                    If aracVinNo IsNot Nothing Then

                        newRow("TYPE_NAME") = "Malzeme"
                        kullanacagimizTable = malzemeunit

                        If malzemeleri.KontrolEt(If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(aracVinNo.Value, bosluktemziadet), aracVinNo.Value)) = True Then Continue For

                        newRow("Selected") = True
                        newRow("CODE") = If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(aracVinNo.Value, bosluktemziadet), aracVinNo.Value)
                        newRow("CODE_NAME") = row.Element("NAME").Value
                        newRow("UNIT_BASE") = row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value
                        newRow("UNIT_CODE") = GetUnitCode(kullanacagimizTable, newRow("UNIT_BASE"))(0)
                        newRow("UNIT") = GetUnitCode(kullanacagimizTable, row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value)(1)
                        Dim isexist = From r As DataRow In table.Rows
                                      Where
                                          r("TYPE_NAME") = newRow("TYPE_NAME") And
                                          r("CODE") = newRow("CODE")
                                      Select r


                        If isexist.ToList.Count = 0 Then table.Rows.Add(newRow)
                    End If
                    Continue For
                Else
                    If row.Element("BUYERSITEMIDENTIFICATION").Value = "İŞÇİLİK" Then
                        newRow("TYPE_NAME") = "Hizmet"
                        kullanacagimizTable = hizmetunit
                        If hizmetleri.KontrolEt(If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(row.Element("NAME").Value, bosluktemziadet), row.Element("NAME").Value)) = True Then Continue For
                    ElseIf row.Element("BUYERSITEMIDENTIFICATION").Value = "PARÇA" Then
                        newRow("TYPE_NAME") = "Malzeme"
                        kullanacagimizTable = malzemeunit
                        If malzemeleri.KontrolEt(If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(row.Element("NAME").Value, bosluktemziadet), row.Element("NAME").Value)) = True Then Continue For
                    Else

                        newRow("TYPE_NAME") = "Hizmet"
                        kullanacagimizTable = hizmetunit

                        If hizmetleri.KontrolEt(If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(row.Element("NAME").Value, bosluktemziadet), row.Element("NAME").Value)) = True Then Continue For

                        newRow("Selected") = True
                        newRow("CODE") = If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(row.Element("NAME").Value, bosluktemziadet), row.Element("NAME").Value)

                        newRow("CODE_NAME") = row.Element("BUYERSITEMIDENTIFICATION").Value
                        newRow("UNIT_BASE") = row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value
                        newRow("UNIT_CODE") = GetUnitCode(kullanacagimizTable, newRow("UNIT_BASE"))(0)
                        newRow("UNIT") = GetUnitCode(kullanacagimizTable, row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value)(1)
                        newRow("KDV") = row.Element("_-ISISTR_-EF_TAXTOTAL_LINE").Element("_-ISISTR_-EF_TAXSUBTOTAL_LINE").Element("PERCENT").Value

                        If table.AsEnumerable.Any(Function(x) x("TYPE_NAME") = newRow("TYPE_NAME") And x("CODE") = newRow("CODE")) = False Then table.Rows.Add(newRow)

                        Continue For
                    End If
                    newRow("Selected") = True
                    newRow("CODE") = If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(row.Element("NAME").Value, bosluktemziadet), row.Element("NAME").Value)
                    newRow("CODE_NAME") = row.Element("SELLERSITEMIDENTIFICATION").Value
                    newRow("UNIT_BASE") = row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value
                    newRow("UNIT_CODE") = GetUnitCode(kullanacagimizTable, newRow("UNIT_BASE"))(0)
                    newRow("UNIT") = GetUnitCode(kullanacagimizTable, row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value)(1)

                    newRow("KDV") = row.Element("_-ISISTR_-EF_TAXTOTAL_LINE").Element("_-ISISTR_-EF_TAXSUBTOTAL_LINE").Element("PERCENT").Value


                    Dim isexist = From r As DataRow In table.Rows
                                  Where
                                  r("TYPE_NAME") = newRow("TYPE_NAME") And
                                  r("CODE") = newRow("CODE")
                                  Select r


                    If isexist.ToList.Count = 0 Then table.Rows.Add(newRow)
                End If
            Next

            For Each row As XElement In xDoc.Descendants("_-FO_-EF_INVOICELINE")
                Dim newRow As DataRow = table.NewRow

                If row.Element("BUYERSITEMIDENTIFICATION") Is Nothing Then

                    Continue For

                Else
                    If row.Element("BUYERSITEMIDENTIFICATION").Value = "İŞÇİLİK" Then
                        newRow("TYPE_NAME") = "Hizmet"
                        kullanacagimizTable = hizmetunit
                        If hizmetleri.KontrolEt(If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(row.Element("NAME").Value, bosluktemziadet), row.Element("NAME").Value)) = True Then Continue For
                    ElseIf row.Element("BUYERSITEMIDENTIFICATION").Value = "PARÇA" Then
                        newRow("TYPE_NAME") = "Malzeme"
                        kullanacagimizTable = malzemeunit
                    Else
                        Continue For


                    End If
                    newRow("Selected") = True
                    newRow("CODE") = If(bosluktemizlepasifmi, SOLRETORHelper.ClearWhiteSpaces(row.Element("NAME").Value, bosluktemziadet), row.Element("NAME").Value)
                    newRow("CODE_NAME") = row.Element("SELLERSITEMIDENTIFICATION").Value
                    newRow("UNIT_BASE") = row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value
                    newRow("UNIT_CODE") = GetUnitCode(kullanacagimizTable, newRow("UNIT_BASE"))(0)
                    newRow("UNIT") = GetUnitCode(kullanacagimizTable, row.Descendants("INVOICEDQUANTITYUNITCODE")(0).Value)(1)
                    newRow("KDV") = row.Element("_-FO_-EF_TAXTOTAL").Element("_-FO_-EF_TAXSUBTOTAL").Element("PERCENT").Value

                    Dim isexist = From r As DataRow In table.Rows
                                  Where
                                  r("TYPE_NAME") = newRow("TYPE_NAME") And
                                  r("CODE") = newRow("CODE")
                                  Take 1
                                  Select r

                    If isexist.ToList.Count = 0 Then table.Rows.Add(newRow)

                End If

            Next

            GridControl1.DataSource = table
        End If

    End Sub

    Private Sub BarLargeButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem2.ItemClick
        Dim ozelKod As String = BarEditItem1.EditValue
        If String.IsNullOrWhiteSpace(ozelKod) Then
            Dim ozelkodResult = XtraMessageBox.Show("Özel Kod tanımlamadınız. Devem etmek istiyor musunuz?", "Dikkat", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ozelkodResult = Windows.Forms.DialogResult.No Then
                Return
            End If
        End If
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Xml Dosyası | *.xml"
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try

                GridView1.CloseEditor()
                GridView1.UpdateCurrentRow()
                Hizmetler(sfd.FileName)
                XtraMessageBox.Show("Kayıt işlemi tamamlandı.", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub BarLargeButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem3.ItemClick
        Dim ozelKod As String = BarEditItem1.EditValue
        If String.IsNullOrWhiteSpace(ozelKod) Then
            Dim ozelkodResult = XtraMessageBox.Show("Özel Kod tanımlamadınız. Devem etmek istiyor musunuz?", "Dikkat", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ozelkodResult = Windows.Forms.DialogResult.No Then
                Return
            End If
        End If
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Xml Dosyası | *.xml"
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                GridView1.CloseEditor()
                GridView1.UpdateCurrentRow()
                Malzemeler(sfd.FileName)
                XtraMessageBox.Show("Kayıt işlemi tamamlandı.", "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    Private Sub Hizmetler(ByVal fileName As String)
        Dim table As DataTable = GridControl1.DataSource
        Dim ozelKod As String = BarEditItem1.EditValue
        Dim data = New XDocument(New XDeclaration("1.0", "ISO-8859-9", "no"),
                                  New XElement("SALES_SERVICES",
                                        From modulKodu As DataRow In table.Rows
                                        Where CBool(modulKodu("Selected")) And modulKodu("TYPE_NAME").ToString = "Hizmet"
                                        Select New XElement("SERVICE",
                                                                    New XElement("CODE", modulKodu("CODE")),
                                                                    New XElement("DESCRIPTION", modulKodu("CODE_NAME")),
                                                                    New XElement("UNITSET_CODE", modulKodu("UNIT_CODE")),
                                                                    New XElement("AUXIL_CODE", ozelKod),
                                                                    New XElement("VAT_PERC", modulKodu("KDV")),
                                                                    New XElement("RETURNVAT", modulKodu("KDV"))
                            )))
        data.Save(fileName)
    End Sub

    Private Sub Malzemeler(ByVal fileName As String)
        Dim table As DataTable = GridControl1.DataSource
        Dim ekVergiKodu As String = StokAyarlar.GetAddTaxCode
        Dim ozelKod As String = BarEditItem1.EditValue

        Dim data = New XDocument(New XDeclaration("1.0", "ISO-8859-9", "no"),
                                 New XElement("ITEMS",
                                        From modulKodu As DataRow In table.Rows
                                        Where CBool(modulKodu("Selected")) And modulKodu("TYPE_NAME").ToString = "Malzeme"
                                        Select New XElement("ITEM",
                                                            New XElement("CARD_TYPE", 1),
                                                            New XElement("CODE", modulKodu("CODE")),
                                                            New XElement("NAME", modulKodu("CODE_NAME")),
                                                            New XElement("AUXIL_CODE", ozelKod),
                                                            New XElement("USEF_PURCHASING", "1"),
                                                            New XElement("USEF_SALES", "1"),
                                                            New XElement("USEF_MM", "1"),
                                                            New XElement("UNITSET_CODE", modulKodu("UNIT_CODE")),
                                                            New XElement("VAT", modulKodu("KDV")),
                                                            New XElement("SELVAT", modulKodu("KDV")),
                                                            New XElement("RETURNVAT", modulKodu("KDV")),
                                                            New XElement("SELPRVAT", modulKodu("KDV")),
                                                            New XElement("RETURNPRVAT", modulKodu("KDV")),
                                                            New XElement("ADD_TAX_CODE", modulKodu("AddTaxCode"))
                            )))
        data.Save(fileName)
    End Sub

    Private Function GetUnits(ByVal tableName As String) As DataTable
        Dim table As New DataTable
        Using cn As New SQLiteConnection(StokAyarlar.ConnectionString)
            cn.Open()
            Using cmd As New SQLiteCommand
                cmd.Connection = cn
                cmd.CommandText = "SELECT * FROM " & tableName
                Using da As New SQLiteDataAdapter(cmd)
                    da.Fill(table)
                End Using
            End Using
        End Using
        Return table
    End Function

    Private Function GetUnitCode(ByVal table As DataTable, ByVal isisbss As String) As String()
        For Each row As DataRow In table.Rows
            Dim ISISBSSUnit = row("ISISBSS").ToString
            If Not String.IsNullOrWhiteSpace(ISISBSSUnit) And ISISBSSUnit = isisbss Then
                Return New String() {row("LOGO").ToString, row("INFO").ToString}
            End If
        Next
        Return New String() {"", ""}
    End Function

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Dim selectCount As Integer = 0
        Dim end_point = GridView1.DataRowCount
        For i As Integer = 0 To end_point - 1
            If GridView1.GetRowCellValue(i, "Selected") Then selectCount += 1
        Next

        If selectCount = end_point Then
            For i As Integer = 0 To end_point - 1
                If GridView1.GetRowCellValue(i, "Selected") Then GridView1.SetRowCellValue(i, "Selected", False)
            Next
        Else
            For i As Integer = 0 To end_point - 1
                If Not GridView1.GetRowCellValue(i, "Selected") Then GridView1.SetRowCellValue(i, "Selected", True)
            Next
        End If

    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim selectCount As Integer = 0
        Dim totalCount As Integer = 0
        Dim end_point = GridView1.DataRowCount
        For i As Integer = 0 To end_point - 1
            If CStr(GridView1.GetRowCellValue(i, "TYPE_NAME")) = "Hizmet" Then
                totalCount += 1
                If GridView1.GetRowCellValue(i, "Selected") Then selectCount += 1
            End If
        Next

        If selectCount = totalCount Then
            For i As Integer = 0 To end_point - 1
                If CStr(GridView1.GetRowCellValue(i, "TYPE_NAME")) = "Hizmet" Then
                    If GridView1.GetRowCellValue(i, "Selected") Then GridView1.SetRowCellValue(i, "Selected", False)
                End If
            Next
        Else
            For i As Integer = 0 To end_point - 1
                If CStr(GridView1.GetRowCellValue(i, "TYPE_NAME")) = "Hizmet" Then
                    If Not GridView1.GetRowCellValue(i, "Selected") Then GridView1.SetRowCellValue(i, "Selected", True)
                End If
            Next
        End If
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Dim selectCount As Integer = 0
        Dim totalCount As Integer = 0
        Dim end_point = GridView1.DataRowCount
        For i As Integer = 0 To end_point - 1
            If CStr(GridView1.GetRowCellValue(i, "TYPE_NAME")) = "Malzeme" Then
                totalCount += 1
                If GridView1.GetRowCellValue(i, "Selected") Then selectCount += 1
            End If
        Next

        If selectCount = totalCount Then
            For i As Integer = 0 To end_point - 1
                If CStr(GridView1.GetRowCellValue(i, "TYPE_NAME")) = "Malzeme" Then
                    If GridView1.GetRowCellValue(i, "Selected") Then GridView1.SetRowCellValue(i, "Selected", False)
                End If
            Next
        Else
            For i As Integer = 0 To end_point - 1
                If CStr(GridView1.GetRowCellValue(i, "TYPE_NAME")) = "Malzeme" Then
                    If Not GridView1.GetRowCellValue(i, "Selected") Then GridView1.SetRowCellValue(i, "Selected", True)
                End If
            Next
        End If
    End Sub

    Private Sub GridView1_RowClick(sender As Object, e As RowClickEventArgs) Handles GridView1.RowClick
        If e.Button = Windows.Forms.MouseButtons.Right Then PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Location))
    End Sub

    Private Sub BarLargeButtonItem4_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarLargeButtonItem4.ItemClick
        Dim ayarForm = New StokAyarlar
        ayarForm.ShowDialog()
    End Sub
End Class
