' Reads an XML export into four flat DataTables, builds FATURA.CEKSENET from the filtered
' FIBOChqPrnRoll rows for GridControl1, and fills FATURA.CEKSENETSATIR for GridControl2 from
' whichever GridControl1 row is focused. ceksenetxmloku loads the file at ceksenetxmlyolu and ends
' by calling ceksenetyukle. ceksenetyukle filters FIBOChqPrnRoll with ceksenetbulquery and passes
' the result to ceksenetaramayukle, which binds it. arabul resets ceksenetbulquery before showing
' jgceksenetbulform. If ceksenetaramatamam is then set, arabul opens the progress form with yer
' set to "ceksenetyukle". All stages share the progress helpers and the yuklemeiptal flag, which
' is checked between steps; a True value closes the progress form and stops the work.
Imports DevExpress.XtraEditors
Imports System.Xml
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class jgceksenetform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the four tables from scratch on every call, then fills them in four XPath passes,
    ''' outermost level first. Each pass numbers its rows from 1 with its own counter, so an ID is
    ''' unique only within one table. Rows in different tables are tied together later by attributes
    ''' such as RollRefvalue and ChequePromNoteRefvalue, not by ID.
    ''' </summary>
    Sub ceksenetxmloku()
        ' Columns are cleared as well as rows because the passes below add a column for each new
        ' attribute name they meet, so a previous file's columns would otherwise remain.
        FIBOChqPrnRoll.Columns.Clear()
        Transactions.Columns.Clear()
        ChqPrnInfo.Columns.Clear()
        TransList.Columns.Clear()
        FIBOChqPrnRoll.Rows.Clear()
        Transactions.Rows.Clear()
        ChqPrnInfo.Rows.Clear()
        TransList.Rows.Clear()


        ' These columns are created up front so ceksenetyukle can read them even when no element
        ' in the file supplies them; an unfilled value stays DBNull and ToString turns it into an
        ' empty string.
        FIBOChqPrnRoll.Columns.Add("ID")
        FIBOChqPrnRoll.Columns.Add("Internal_Referencevalue")
        FIBOChqPrnRoll.Columns.Add("FTypevalue")
        FIBOChqPrnRoll.Columns.Add("FNumbervalue")
        FIBOChqPrnRoll.Columns.Add("FDatevalue")
        FIBOChqPrnRoll.Columns.Add("Master_Modulevalue")
        FIBOChqPrnRoll.Columns.Add("CardRefCode")
        FIBOChqPrnRoll.Columns.Add("BankAccRefBankRef")

        FIBOChqPrnRoll.Columns.Add("Totalvalue")
        FIBOChqPrnRoll.Columns.Add("Divisionvalue")
        FIBOChqPrnRoll.Columns.Add("SalePersonRefCode")


        FIBOChqPrnRoll.Columns.Add("BankAccRefBankRef.Code")
        FIBOChqPrnRoll.Columns.Add("BankAccRefCode")

        ' satiryukle copies TransList's HATA into each line row, so that column must exist even if
        ' no attribute ever writes it.
        Transactions.Columns.Add("ID")
        ChqPrnInfo.Columns.Add("ID")
        TransList.Columns.Add("ID")
        TransList.Columns.Add("BORDNO")
        TransList.Columns.Add("BnAccountRefBankRef.Code")
        TransList.Columns.Add("BnAccountRefCode")
        TransList.Columns.Add("CardRefCode")
        TransList.Columns.Add("BOStatusvalue")
        TransList.Columns.Add("HATA")


        ' Both grids are detached so nothing from an earlier load stays on screen while the file
        ' is read.
        GridControl1.DataSource = Nothing
        GridControl2.DataSource = Nothing

        Dim genaktarim As DataRow
        Dim FIBOChqPrnRollsno As Integer = 0
        Dim Transactionssno As Integer = 0
        Dim ChqPrnInfosno As Integer = 0
        Dim TransListsno As Integer = 0


        ' Cleared so the first load after reading a file applies only the Op_Statusvalue test in
        ' ceksenetyukle.
        ceksenetbulquery = ""

        progresTex("Okunuyor...")

        ' Four steps, one per XPath pass; progresValue reports 1 to 4 as each pass finishes.
        progresMax(4)


        Application.DoEvents()

        Try

            Dim xmlbelge As New XmlDocument
            xmlbelge.Load(ceksenetxmlyolu)
            ' The // axis matches FIBOChqPrnRoll elements at any depth. Each match first appends a
            ' row, which Rows(Count - 1) then addresses. The column name joins the child element's
            ' name with the attribute's name: an element Total with an attribute value fills
            ' Totalvalue. A name not seen before adds a column on the spot, and earlier rows hold
            ' DBNull in it. The NodeType test skips text and comment children.
            For Each connection As XmlElement In xmlbelge.SelectNodes("//FIBOChqPrnRoll")


                FIBOChqPrnRollsno = FIBOChqPrnRollsno + 1

                genaktarim = FIBOChqPrnRoll.NewRow()

                genaktarim("ID") = FIBOChqPrnRollsno
                FIBOChqPrnRoll.Rows.Add(genaktarim)


                For j As Integer = 0 To connection.ChildNodes.Count - 1
                    If connection.ChildNodes.Item(j).NodeType = XmlNodeType.Element Then
                        For Each attr As XmlAttribute In connection.ChildNodes.Item(j).Attributes
                            If FIBOChqPrnRoll.Columns.Contains(connection.ChildNodes.Item(j).Name + attr.Name) = False Then
                                FIBOChqPrnRoll.Columns.Add(connection.ChildNodes.Item(j).Name + attr.Name)
                            End If
                            ' Only FDatevalue goes through jaguartarihinidatedonustur; every other
                            ' attribute is stored with surrounding spaces trimmed.
                            If (connection.ChildNodes.Item(j).Name + attr.Name) = "FDatevalue" Then
                                FIBOChqPrnRoll.Rows(FIBOChqPrnRoll.Rows.Count - 1)(connection.ChildNodes.Item(j).Name + attr.Name) = jaguartarihinidatedonustur(attr.Value)
                            Else
                                FIBOChqPrnRoll.Rows(FIBOChqPrnRoll.Rows.Count - 1)(connection.ChildNodes.Item(j).Name + attr.Name) = Trim(attr.Value)
                            End If

                        Next

                    End If

                Next

            Next
            Application.DoEvents()

            progresValue(1)
            ' Checked after each pass, so a True yuklemeiptal stops the load between passes; rows
            ' filled so far are left in their tables.
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' Descendant axes at every step take each FIBORollChqPrnTransaction found anywhere
            ' under Transactions under any FIBOChqPrnRoll. All of them land in one table, with no
            ' link to a parent row except their own attributes.
            For Each connection As XmlElement In xmlbelge.SelectNodes("//FIBOChqPrnRoll//Transactions//FIBORollChqPrnTransaction")

                Transactionssno = Transactionssno + 1

                genaktarim = Transactions.NewRow()
                genaktarim("ID") = Transactionssno
                Transactions.Rows.Add(genaktarim)


                For j As Integer = 0 To connection.ChildNodes.Count - 1
                    If connection.ChildNodes.Item(j).NodeType = XmlNodeType.Element Then
                        For Each attr As XmlAttribute In connection.ChildNodes.Item(j).Attributes
                            If Transactions.Columns.Contains(connection.ChildNodes.Item(j).Name + attr.Name) = False Then
                                Transactions.Columns.Add(connection.ChildNodes.Item(j).Name + attr.Name)
                            End If
                            If (connection.ChildNodes.Item(j).Name + attr.Name) = "FDatevalue" Then
                                Transactions.Rows(Transactions.Rows.Count - 1)(connection.ChildNodes.Item(j).Name + attr.Name) = jaguartarihinidatedonustur(attr.Value)
                            Else
                                Transactions.Rows(Transactions.Rows.Count - 1)(connection.ChildNodes.Item(j).Name + attr.Name) = Trim(attr.Value)
                            End If
                        Next
                    End If
                Next
            Next
            Application.DoEvents()

            progresValue(2)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' Unlike the other passes, this one converts no attribute with
            ' jaguartarihinidatedonustur, so even an FDatevalue here keeps its text, trimmed.
            For Each connection As XmlElement In xmlbelge.SelectNodes("//FIBOChqPrnRoll//Transactions//FIBORollChqPrnTransaction//ChqPrnInfo//FIBOChequePromNote")
                ChqPrnInfosno = ChqPrnInfosno + 1
                genaktarim = ChqPrnInfo.NewRow()
                genaktarim("ID") = ChqPrnInfosno
                ChqPrnInfo.Rows.Add(genaktarim)
                For j As Integer = 0 To connection.ChildNodes.Count - 1
                    If connection.ChildNodes.Item(j).NodeType = XmlNodeType.Element Then
                        For Each attr As XmlAttribute In connection.ChildNodes.Item(j).Attributes
                            If ChqPrnInfo.Columns.Contains(connection.ChildNodes.Item(j).Name + attr.Name) = False Then
                                ChqPrnInfo.Columns.Add(connection.ChildNodes.Item(j).Name + attr.Name)
                            End If
                            ChqPrnInfo.Rows(ChqPrnInfo.Rows.Count - 1)(connection.ChildNodes.Item(j).Name + attr.Name) = Trim(attr.Value)
                        Next
                    End If
                Next
            Next
            Application.DoEvents()

            progresValue(3)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' These rows are the deepest level; satiryukle later filters them by BOStatusvalue and
            ' RollRefvalue to fill the second grid.
            For Each connection As XmlElement In xmlbelge.SelectNodes("//FIBOChqPrnRoll//Transactions//FIBORollChqPrnTransaction//ChqPrnInfo//FIBOChequePromNote//TransList//FIBOChqPrnTransaction")
                TransListsno = TransListsno + 1
                genaktarim = TransList.NewRow()
                genaktarim("ID") = TransListsno
                TransList.Rows.Add(genaktarim)
                For j As Integer = 0 To connection.ChildNodes.Count - 1
                    If connection.ChildNodes.Item(j).NodeType = XmlNodeType.Element Then
                        For Each attr As XmlAttribute In connection.ChildNodes.Item(j).Attributes
                            If TransList.Columns.Contains(connection.ChildNodes.Item(j).Name + attr.Name) = False Then
                                TransList.Columns.Add(connection.ChildNodes.Item(j).Name + attr.Name)
                            End If
                            ' Both FDatevalue and DueDatevalue are converted; DueDatevalue later
                            ' becomes VADE in satiryukle.
                            If (connection.ChildNodes.Item(j).Name + attr.Name) = "FDatevalue" Or (connection.ChildNodes.Item(j).Name + attr.Name) = "DueDatevalue" Then
                                TransList.Rows(TransList.Rows.Count - 1)(connection.ChildNodes.Item(j).Name + attr.Name) = jaguartarihinidatedonustur(attr.Value)
                            Else
                                TransList.Rows(TransList.Rows.Count - 1)(connection.ChildNodes.Item(j).Name + attr.Name) = Trim(attr.Value)
                            End If

                        Next
                    End If
                Next
            Next
            Application.DoEvents()

            progresValue(4)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            Try

                ' Reached only when all four passes complete without yuklemeiptal being set.
                ceksenetyukle()
            Catch ex As Exception

            End Try

        Catch ex As Exception

            ' Clearing ceksenetxmlyolu marks the load as failed: arabul and ceksenetyukle both
            ' stop with a message while it is empty.
            ceksenetxmlyolu = ""
            GridControl1.DataSource = Nothing
            GridControl2.DataSource = Nothing
            progresKapat()
            XtraMessageBox.Show("Xml Okuma Hatası." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Scans bankalist in row order and returns lkod from the first row whose jkod equals jkodu, so
    ''' later duplicates are never reached. No match, or any exception during the scan, yields an
    ''' empty string.
    ''' </summary>
    Function bankakodubul(jkodu As String) As String
        Dim bankalmkod As String
        bankalmkod = ""
        Try
            For i As Integer = 0 To bankalist.Rows.Count - 1
                If bankalist.Rows(i)("jkod") = jkodu Then
                    bankalmkod = bankalist.Rows(i)("lkod")

                    Return bankalmkod

                End If
            Next
        Catch ex As Exception

        End Try

        Return ""
    End Function


    Sub ceksenetyukle()

        ' An empty path means no file is loaded, either because none was chosen or because a
        ' failed read cleared it.
        If ceksenetxmlyolu = "" Then
            XtraMessageBox.Show("Çek/Senet Dosyası Seçiniz..." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            progresTex("Yükleniyor...")

            Try
                ' ayaryukle runs before any table is touched, so an exception from it leaves the
                ' previous CEKSENET rows in place and goes to the handler below.
                ayaryukle()

                ' Both result tables are emptied so a new search replaces the earlier result
                ' rather than adding to it; the line rows are cleared too, since they belong to
                ' the previously focused row.
                FATURA.CEKSENET.Clear()
                FATURA.CEKSENET.Rows.Clear()
                GridControl1.DataSource = Nothing
                FATURA.CEKSENETSATIR.Clear()
                FATURA.CEKSENETSATIR.Rows.Clear()
                GridControl2.DataSource = Nothing
                Dim genaktarim As DataRow
                Dim hatakroli As Integer = 0

                Dim chekler() As DataRow
                ' ceksenetbulquery is appended directly after the status test, so it must be empty
                ' or start with its own joining operator, for example " AND FNumbervalue = '12'".
                ' Op_Statusvalue is not created up front, so a file with no such attribute makes
                ' Select throw, which lands in the handler below.
                chekler = FIBOChqPrnRoll.Select("Op_Statusvalue = '1'" + ceksenetbulquery) ' bu sekliyle dataview yerine dataset üzeinde arama yapabiliyoruz sadece [] icinde bosluk yoksa baska hicbirsey yapmiyor
                ' The progress maximum equals the match count, and hatakroli counts 1 to n through
                ' the loop.
                progresMax(chekler.Count)

                For Each row As DataRow In chekler

                    Application.DoEvents()
                    hatakroli = hatakroli + 1
                    progresValue(hatakroli)
                    If yuklemeiptal = True Then
                        progresKapat()
                        Exit Sub
                    End If
                    Application.DoEvents()

                    ' ID carries over FIBOChqPrnRoll's per-table ID; SEC starts as "0" and HATA
                    ' starts empty.
                    genaktarim = FATURA.CEKSENET.NewRow()
                    genaktarim("ID") = row("ID").ToString
                    genaktarim("SEC") = "0"
                    genaktarim("HATA") = ""

                    genaktarim("REF") = row("Internal_Referencevalue").ToString
                    genaktarim("MODUL") = row("Master_Modulevalue").ToString
                    genaktarim("TIP") = row("FTypevalue").ToString
                    genaktarim("BORDNO") = row("FNumbervalue").ToString
                    genaktarim("TARIH") = row("FDatevalue").ToString

                    ' Master_Modulevalue decides which account JHESAP shows. "5" uses CardRefCode.
                    ' "7" joins the bank code and the account code with a space and then trims, so
                    ' bank "B1" with an empty account code gives "B1". Any other module leaves
                    ' JHESAP and LHESAP unassigned.
                    If row("Master_Modulevalue").ToString = "5" Then
                        genaktarim("JHESAP") = row("CardRefCode").ToString
                        genaktarim("LHESAP") = ""
                    ElseIf row("Master_Modulevalue").ToString = "7" Then
                        genaktarim("JHESAP") = Trim(row("BankAccRefBankRef.Code").ToString + " " + row("BankAccRefCode").ToString)
                        genaktarim("LHESAP") = ""

                    End If

                    genaktarim("HESAPACK") = ""
                    genaktarim("GENACK") = ""
                    genaktarim("TUTAR") = row("Totalvalue").ToString
                    genaktarim("OZKOD") = ""
                    genaktarim("ISYERI") = row("Divisionvalue").ToString
                    genaktarim("SATELEMAN") = row("SalePersonRefCode").ToString

                    FATURA.CEKSENET.Rows.Add(genaktarim)


                Next


                Try
                    ' An empty filter makes Select return every CEKSENET row.
                    ceksenetaramayukle("")
                Catch ex As Exception

                End Try


            Catch ex As Exception

                ceksenetxmlyolu = ""
                progresKapat()

                XtraMessageBox.Show("Xml Yükleme Hatası." + vbCrLf + Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Replaces konrtoledilendata with a copy of the CEKSENET rows matching query and runs
    ''' hatakontrol on it. It then binds the copy to GridControl1, closes the progress form and
    ''' calls hataformuac. CopyToDataTable throws when no row matches, which sends an empty result
    ''' to the not-found message.
    ''' </summary>
    Sub ceksenetaramayukle(query As String)


        konrtoledilendata.Columns.Clear()
        konrtoledilendata.Clear()

        Try

            ' CopyToDataTable builds a separate table, so later changes to konrtoledilendata do
            ' not reach FATURA.CEKSENET.
            konrtoledilendata = FATURA.CEKSENET.Select(query).CopyToDataTable

            Try
                hatakontrol()
            Catch ex As Exception

            End Try


            GridControl1.DataSource = konrtoledilendata

            GridControl1.Refresh()
            GridControl1.RefreshDataSource()
            progresKapat()
            hataformuac()

        Catch ex As Exception
            progresKapat()
            XtraMessageBox.Show("Hiç Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub


    Private Sub BarLargeButtonItem7_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem7.ItemClick
        arabul()
    End Sub

    Sub arabul()
        ' A search needs a loaded file and at least one FIBOChqPrnRoll row; if either is missing,
        ' only a message is shown.
        If ceksenetxmlyolu = "" Then
            XtraMessageBox.Show("Çek/Senet Xml Dosyası Okutulmadı.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If FIBOChqPrnRoll.Rows.Count = 0 Then
                XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else

                ' Reset before the dialog so a filter from an earlier search never carries over.
                ceksenetbulquery = ""
                jgceksenetbulform.ShowDialog()

                If ceksenetaramatamam = False Then
                    Exit Sub
                End If
                ' Cleared before the progress form opens so that a True left over from an earlier
                ' run cannot make the first yuklemeiptal check exit at once.
                yuklemeiptal = False
                progresformu.yer = "ceksenetyukle"
                progresAc()

            End If

        End If


    End Sub


    ''' <summary>
    ''' Both a click and a selection change reload the line grid so that it follows the focused row.
    ''' </summary>
    Private Sub GridView1_RowClick(sender As Object, e As RowClickEventArgs) Handles GridView1.RowClick
        satiryukle()
    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        satiryukle()
    End Sub


    ''' <summary>
    ''' Rebuilds CEKSENETSATIR for the focused GridControl1 row. Each TransList row with
    ''' BOStatusvalue '1' whose RollRefvalue equals that row's REF becomes a line row. REF is the
    ''' header's Internal_Referencevalue. Each line row is then filled in from the matching
    ''' ChqPrnInfo row.
    ''' </summary>
    Sub satiryukle()

        FATURA.CEKSENETSATIR.Clear()
        FATURA.CEKSENETSATIR.Rows.Clear()

        Dim genaktarim As DataRow
        Dim filter As DataRow()

        ' Single quotes in REF are doubled so a value like O'K stays a valid literal, and
        ' Convert.ToString turns a Nothing cell into an empty string. RollRefvalue exists only if
        ' some TransList element carried it; otherwise Select throws.
        filter = TransList.Select("BOStatusvalue = '1' AND RollRefvalue='" & Convert.ToString(GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "REF")).Replace("'", "''") & "'")

        For Each row In filter
            genaktarim = FATURA.CEKSENETSATIR.NewRow()
            genaktarim("ID") = row("ID").ToString
            genaktarim("HATA") = row("HATA").ToString

            genaktarim("REF") = row("Internal_Referencevalue").ToString
            genaktarim("TIP") = row("TrCodevalue").ToString

            genaktarim("VADE") = row("DueDatevalue").ToString

            genaktarim("OZELKOD") = ""
            genaktarim("ODEMEYERI") = ""
            genaktarim("TUTAR") = row("Amountvalue").ToString

            Dim chqpromnotediya() As DataRow
            ' Matched on Internal_Referencevalue. If several ChqPrnInfo rows match, the loop keeps
            ' the last one's values; if none match, PORTFOY and BORCLU stay unset.
            chqpromnotediya = ChqPrnInfo.Select("Internal_Referencevalue ='" + row("ChequePromNoteRefvalue").ToString + "'")

            For Each rowcdi In chqpromnotediya
                genaktarim("PORTFOY") = rowcdi("FNumbervalue").ToString
                genaktarim("BORCLU") = rowcdi("Owingvalue").ToString
            Next

            FATURA.CEKSENETSATIR.Rows.Add(genaktarim)

        Next
        ' Rebinding after the rows are added shows the new lines; with no matching rows the grid
        ' shows an empty table.
        GridControl2.DataSource = FATURA.CEKSENETSATIR
    End Sub




End Class
