' Edits invoice transfer settings for the company in Rstfirma and keeps them in an INI file in the
' application folder whose name is Rstfirma followed by ayardosya. Load clears
' ralvilorfaturaparametretamam, then fills the workplace list from L_CAPIDIV, builds the fixed
' invoice type table and finally reads any saved values into the controls. Picking a workplace
' reloads the warehouse list from L_CAPIWHOUSE. Saving writes every value back, sets
' ralvilorfaturaparametretamam to True and closes, while Escape or the cancel button closes with
' the flag still False. ayaryukle needs both lists and the grid rows to exist first, so the Load
' order matters.
Imports System.Windows.Forms
Imports JALLEREN.degiskenler
Imports JALLEREN.sqlservermodul
Imports DevExpress.XtraEditors

Public Class ralvilorfaturaparametreform

    ''' <summary>
    ''' Grid data source with columns TUR, TURKOD and XMLKOD; only XMLKOD is read from and written
    ''' to the INI file, and rows are addressed by position.
    ''' </summary>
    Dim fattur As New DataTable
    ' Settings file name after Rstfirma; jalvirofaturaparametreform sets its own.
    Protected ayardosya As String = "RALVILORFatSetting"

    ''' <summary>
    ''' Closes without saving, so ralvilorfaturaparametretamam keeps the False value set in Load.
    ''' </summary>
    Private Sub ralvilorfaturaparametreform_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancel path: closes without calling ayarkaydet.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub ralvilorfaturaparametreform_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reset on every open; only ayarkaydet sets it back to True, so callers can tell a save
        ' from a cancel.
        ralvilorfaturaparametretamam = False
        ' Workplaces are loaded before ayaryukle so the saved Isyeri value can pick an existing
        ' item, and faturaturyukle must run before it because ayaryukle writes grid rows 0 to 14.
        isyeriyukle()
        faturaturyukle()
        ayaryukle()
    End Sub

    ''' <summary>
    ''' Adds the columns on each call, so it is meant to run once per form instance, as Load does.
    ''' </summary>
    Sub faturaturyukle()
        fattur.Columns.Add("TUR")
        fattur.Columns.Add("TURKOD")
        fattur.Columns.Add("XMLKOD")
        ' The number goes into TUR and the description into TURKOD; XMLKOD starts empty and is
        ' filled from the FatTur section.
        fattur.Rows.Add("1", "Satınalma faturası", "")
        fattur.Rows.Add("2", "Parakende satış iade faturası", "")
        fattur.Rows.Add("3", "Toptan satış iade faturası", "")
        fattur.Rows.Add("4", "Alınan hizmet faturası", "")
        fattur.Rows.Add("5", "Alınan proforma fatura", "")
        fattur.Rows.Add("6", "Satınalma iade faturası", "")
        fattur.Rows.Add("7", "Parakende satış faturası", "")
        fattur.Rows.Add("8", "Toptan satış faturası", "")
        fattur.Rows.Add("9", "Verilen hizmet faturası", "")
        fattur.Rows.Add("10", "Verilen proforma fatura", "")
        ' Type 11 is absent, so from here row index and type number differ: row 10 holds type 12,
        ' row 13 holds type 21, row 14 holds type 26.
        fattur.Rows.Add("12", "Satınalma vade farkı faturası", "")
        fattur.Rows.Add("13", "Satınalma fiyat farkı faturası", "")
        fattur.Rows.Add("14", "Satış fiyat farkı faturası", "")
        fattur.Rows.Add("21", "Varlık satınalma faturası", "")
        fattur.Rows.Add("26", "Müstahsil makbuzu", "")

        GridControl1.DataSource = fattur
    End Sub

    ''' <summary>
    ''' Without a settings file it returns at once and every control keeps its designer default.
    ''' </summary>
    Sub ayaryukle()

        If System.IO.File.Exists(Application.StartupPath & "\" & Rstfirma & ayardosya) = False Then Exit Sub

        ' Each stored PostFlag maps back to one combination of the three radio groups, the reverse
        ' of ayarkaydet; for example "245" sets 1, 2, 2. A value not listed leaves the radios as
        ' they are.
        Dim ayar As String = ReadINI("FatSetting", "PostFlag", Application.StartupPath & "\" & Rstfirma & ayardosya)
        If ayar = "247" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "2"
        ElseIf ayar = "246" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "2"
        ElseIf ayar = "245" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "2"
        ElseIf ayar = "244" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "2"

        ElseIf ayar = "243" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "1"
        ElseIf ayar = "241" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "1"
        ElseIf ayar = "242" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "1"
        ElseIf ayar = "240" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "1"
        End If

        fozkod.Text = ReadINI("FatSetting", "Ozkod", Application.StartupPath & "\" & Rstfirma & ayardosya)
        fyetkod.Text = ReadINI("FatSetting", "Yetkod", Application.StartupPath & "\" & Rstfirma & ayardosya)
        ' Isyeri is applied before Ambar so that a matching workplace can change the selected
        ' index and reload the warehouse list before the saved warehouse is set.
        isyr.EditValue = ReadINI("FatSetting", "Isyeri", Application.StartupPath & "\" & Rstfirma & ayardosya)
        ambar.EditValue = ReadINI("FatSetting", "Ambar", Application.StartupPath & "\" & Rstfirma & ayardosya)
        ' If Fattakip is later read as checked, its CheckedChanged handler empties and disables
        ' this box again.
        dokizno.Text = ReadINI("FatSetting", "DokizNo", Application.StartupPath & "\" & Rstfirma & ayardosya)

        ' Each flag is stored as a CheckState number; a value CInt cannot convert, such as an
        ' absent key, falls back to Unchecked. Setting these also fires the CheckedChanged
        ' handlers below, which enable or disable the related controls.
        Try
            fattakip.CheckState = CInt(ReadINI("FatSetting", "Fattakip", Application.StartupPath & "\" & Rstfirma & ayardosya))
        Catch : fattakip.CheckState = CheckState.Unchecked
        End Try
        Try
            lgvarsec.CheckState = CInt(ReadINI("FatSetting", "LgVarSecflag", Application.StartupPath & "\" & Rstfirma & ayardosya))
        Catch : lgvarsec.CheckState = CheckState.Unchecked
        End Try
        Try
            fatisyrcek.CheckState = CInt(ReadINI("FatSetting", "Isyrflag", Application.StartupPath & "\" & Rstfirma & ayardosya))
        Catch : fatisyrcek.CheckState = CheckState.Unchecked
        End Try
        Try
            fatambarcek.CheckState = CInt(ReadINI("FatSetting", "Ambflag", Application.StartupPath & "\" & Rstfirma & ayardosya))
        Catch : fatambarcek.CheckState = CheckState.Unchecked
        End Try
        Try
            tcrislm.CheckState = CInt(ReadINI("FatSetting", "Tcrislmflag", Application.StartupPath & "\" & Rstfirma & ayardosya))
        Catch : tcrislm.CheckState = CheckState.Unchecked
        End Try
        Try
            odmpln.CheckState = CInt(ReadINI("FatSetting", "OdmPlnflag", Application.StartupPath & "\" & Rstfirma & ayardosya))
        Catch : odmpln.CheckState = CheckState.Unchecked
        End Try
        Try
            satel.CheckState = CInt(ReadINI("FatSetting", "Satelflag", Application.StartupPath & "\" & Rstfirma & ayardosya))
        Catch : satel.CheckState = CheckState.Unchecked
        End Try


        ' The row index is the grid position and the key is the invoice type number from
        ' faturaturyukle; both lists must stay in step, e.g. row 10 is key "12".
        GridView1.SetRowCellValue(0, "XMLKOD", ReadINI("FatTur", "1", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(1, "XMLKOD", ReadINI("FatTur", "2", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(2, "XMLKOD", ReadINI("FatTur", "3", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(3, "XMLKOD", ReadINI("FatTur", "4", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(4, "XMLKOD", ReadINI("FatTur", "5", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(5, "XMLKOD", ReadINI("FatTur", "6", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(6, "XMLKOD", ReadINI("FatTur", "7", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(7, "XMLKOD", ReadINI("FatTur", "8", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(8, "XMLKOD", ReadINI("FatTur", "9", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(9, "XMLKOD", ReadINI("FatTur", "10", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(10, "XMLKOD", ReadINI("FatTur", "12", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(11, "XMLKOD", ReadINI("FatTur", "13", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(12, "XMLKOD", ReadINI("FatTur", "14", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(13, "XMLKOD", ReadINI("FatTur", "21", Application.StartupPath & "\" & Rstfirma & ayardosya))
        GridView1.SetRowCellValue(14, "XMLKOD", ReadINI("FatTur", "26", Application.StartupPath & "\" & Rstfirma & ayardosya))

    End Sub


    ''' <summary>
    ''' ozelyetkikodukodtip 6 selects the kind of code the shared dialog lists; its choice comes
    ''' back in ozkodyetkikodusec.
    ''' </summary>
    Private Sub fozkod_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles fozkod.ButtonClick

        ozelyetkikodukodtip = 6
        ozelkodform.ShowDialog()
        ozelkodform.Dispose()
        ' An empty choice keeps the current text.
        If ozkodyetkikodusec = "" Then Exit Sub
        fozkod.Text = ozkodyetkikodusec


    End Sub

    Private Sub fyetkod_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles fyetkod.ButtonClick

        ' Same dialog as fozkod, with kind 7 instead of 6.
        ozelyetkikodukodtip = 7
        ozelkodform.ShowDialog()
        ozelkodform.Dispose()
        If ozkodyetkikodusec = "" Then Exit Sub
        fyetkod.Text = ozkodyetkikodusec
    End Sub

    ''' <summary>
    ''' Fills the workplace combo with a blank first item and one "NNN,NAME" item per row, e.g. NR 5
    ''' and name A gives "005,A"; ambaryukle relies on the part before the comma.
    ''' </summary>
    Sub isyeriyukle()
        Try
            isyr.Properties.Items.Clear()
            isyr.Properties.Items.Add("")
            ' cmd, con and rs are shared objects; parameters are cleared before and after the call
            ' so none carry over to the next query that uses cmd.
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR=@FIRMNR ORDER BY LOGICALREF ASC"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@FIRMNR", Rstfirma)
            rs = cmd.ExecuteReader
            cmd.Parameters.Clear()
            Dim DIVISNR As Double
            Do While rs.Read = True
                DIVISNR = rs.Item("NR")
                isyr.Properties.Items.Add(DIVISNR.ToString("000") & "," & rs.Item("NAME"))
            Loop
            rs.Close()
            ' Selecting the blank item fires SelectedIndexChanged, which loads the warehouses for
            ' no workplace.
            isyr.SelectedIndex = 0
        Catch ex As Exception
            rs.Close()

            DevExpress.XtraEditors.XtraMessageBox.Show("İşyerleri Yüklenirken Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Every workplace change rebuilds the warehouse list, so the current warehouse choice is lost.
    ''' </summary>
    Private Sub isyr_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles isyr.SelectedIndexChanged
        ambaryukle()

    End Sub

    Sub ambaryukle()
        Dim WHOUSENR As Double
        Dim divisnr As Integer
        Try
            ' Takes the number before the comma, e.g. "005,A" gives 5; the blank item yields an
            ' empty string whose conversion fails, so -1 is used as the division number.
            divisnr = Split(isyr.Text, ",")(0)
        Catch
            divisnr = -1
        End Try

        Try
            ambar.Properties.Items.Clear()
            ambar.Properties.Items.Add("")
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR=@FIRMNR AND DIVISNR='" & divisnr & "' ORDER BY LOGICALREF ASC"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@FIRMNR", Rstfirma)
            rs = cmd.ExecuteReader
            cmd.Parameters.Clear()
            Do While rs.Read = True
                WHOUSENR = rs.Item("NR")
                ' Warehouse items use a comma followed by a space, unlike workplace items, and
                ' this text is what ayarkaydet stores under Ambar.
                ambar.Properties.Items.Add(WHOUSENR.ToString("000") & ", " & rs.Item("NAME"))
            Loop
        Catch ex As Exception
            rs.Close()

            DevExpress.XtraEditors.XtraMessageBox.Show("Ambarlar Yüklenirken Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        rs.Close()

        Try
            ' Errors here are ignored so a failed load still leaves the form usable.
            ambar.SelectedIndex = 0
        Catch

        End Try

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ayarkaydet()
    End Sub

    ''' <summary>
    ''' Writes every setting to the INI file, marks the form as completed and closes it.
    ''' </summary>
    Sub ayarkaydet()
        Dim PostFlag As String = ""
        ' Default used when the radio combination is not one of the eight listed, for instance
        ' when a group has no value and the joined string is shorter.
        PostFlag = "246"
        ' The three radio values are joined as text, e.g. 1, 2 and 1 give "121", which maps to
        ' PostFlag "241".
        Dim ayar As String = RadioGroup1.EditValue & RadioGroup2.EditValue & RadioGroup3.EditValue
        If ayar = "112" Then
            PostFlag = "247"
        ElseIf ayar = "212" Then
            PostFlag = "246"
        ElseIf ayar = "122" Then
            PostFlag = "245"
        ElseIf ayar = "222" Then
            PostFlag = "244"

        ElseIf ayar = "111" Then
            PostFlag = "243"
        ElseIf ayar = "121" Then
            PostFlag = "241"
        ElseIf ayar = "211" Then
            PostFlag = "242"
        ElseIf ayar = "221" Then
            PostFlag = "240"
        End If

        WriteINI("FatSetting", "PostFlag", PostFlag, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Ozkod", fozkod.Text, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Yetkod", fyetkod.Text, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Isyeri", isyr.Text, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Ambar", ambar.Text, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "DokizNo", dokizno.Text, Application.StartupPath & "\" & Rstfirma & ayardosya)
        ' CheckState values are written as their enum numbers so ayaryukle can read them back with
        ' CInt.
        WriteINI("FatSetting", "Isyrflag", fatisyrcek.CheckState, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Ambflag", fatambarcek.CheckState, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Tcrislmflag", tcrislm.CheckState, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "OdmPlnflag", odmpln.CheckState, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Satelflag", satel.CheckState, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "Fattakip", fattakip.CheckState, Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatSetting", "LgVarSecflag", lgvarsec.CheckState, Application.StartupPath & "\" & Rstfirma & ayardosya)

        ' Keys and row indexes must match the mapping in ayaryukle so each XML code returns to the
        ' same invoice type.
        WriteINI("FatTur", "1", GridView1.GetRowCellValue(0, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "2", GridView1.GetRowCellValue(1, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "3", GridView1.GetRowCellValue(2, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "4", GridView1.GetRowCellValue(3, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "5", GridView1.GetRowCellValue(4, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "6", GridView1.GetRowCellValue(5, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "7", GridView1.GetRowCellValue(6, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "8", GridView1.GetRowCellValue(7, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "9", GridView1.GetRowCellValue(8, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "10", GridView1.GetRowCellValue(9, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "12", GridView1.GetRowCellValue(10, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "13", GridView1.GetRowCellValue(11, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "14", GridView1.GetRowCellValue(12, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "21", GridView1.GetRowCellValue(13, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)
        WriteINI("FatTur", "26", GridView1.GetRowCellValue(14, "XMLKOD"), Application.StartupPath & "\" & Rstfirma & ayardosya)

        ' Set last, after all writes, so a caller sees True only when the save has run through.
        ralvilorfaturaparametretamam = True
        Me.Close()

    End Sub

    Private Sub fatisyrcek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatisyrcek.CheckedChanged
        ' A checked box disables the workplace combo, but its current text is still saved by
        ' ayarkaydet.
        If fatisyrcek.CheckState = CheckState.Checked Then
            isyr.Enabled = False
        Else
            isyr.Enabled = True
        End If
    End Sub

    Private Sub fatambarcek_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fatambarcek.CheckedChanged
        ' Same rule for the warehouse combo.
        If fatambarcek.CheckState = CheckState.Checked Then
            ambar.Enabled = False
        Else
            ambar.Enabled = True
        End If
    End Sub

    Private Sub fattakip_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fattakip.CheckedChanged
        ' A checked box empties the document number and disables the box, so a save then writes an
        ' empty DokizNo.
        If fattakip.CheckState = CheckState.Checked Then
            dokizno.Text = ""
            dokizno.Enabled = False
        Else
            dokizno.Enabled = True
        End If
    End Sub

End Class
