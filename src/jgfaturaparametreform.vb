' Edits and stores one firm's invoice parameters in a settings file named from the startup folder
' plus the firm code plus "FatSetting". On load, the form clears the shared saved flag, fills the
' workplace list from L_CAPIDIV, and then reads the file back into the controls. Picking a
' workplace reloads that workplace's warehouses from L_CAPIWHOUSE. Saving packs the three radio
' choices into one PostFlag code, writes every field, and sets faturaparametretamam to True before
' closing. Escape or the close button leave that flag False.
Imports System.IO
Imports DevExpress.XtraEditors

Public Class jgfaturaparametreform
    Private Sub jgfaturaparametreform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub
    Private Sub jgfaturaparametreform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The flag is cleared on every open, so a caller sees True only if this session ended
        ' through ayarkaydet.
        faturaparametretamam = False
        ' The lists are filled before the settings are read, so the saved workplace and warehouse
        ' texts can match existing items.
        isyeriyukle()
        ayaryukle()
    End Sub
    Sub ayaryukle()

        ' When the firm has no settings file yet, the controls keep their designer defaults.
        If Not (File.Exists(Application.StartupPath + "\" + Rstfirma + "FatSetting")) Then Exit Sub
        Dim postflag As String = ReadINI("FatSetting", "PostFlag", Application.StartupPath + "\" + Rstfirma + "FatSetting")

        ' PostFlag is the inverse of the table in ayarkaydet; for example "247" restores the radio
        ' values 1, 1, 2, which save as "112". An unknown code leaves the radios unchanged.
        If postflag = "247" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "2"
        ElseIf postflag = "246" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "2"
        ElseIf postflag = "245" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "2"
        ElseIf postflag = "244" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "2"
        ElseIf postflag = "243" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "1"
        ElseIf postflag = "241" Then
            RadioGroup1.EditValue = "1"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "1"
        ElseIf postflag = "242" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "1"
            RadioGroup3.EditValue = "1"
        ElseIf postflag = "240" Then
            RadioGroup1.EditValue = "2"
            RadioGroup2.EditValue = "2"
            RadioGroup3.EditValue = "1"
        End If

        fozkod.Text = ReadINI("FatSetting", "Ozkod", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        fyetkod.Text = ReadINI("FatSetting", "Yetkod", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        ' This comes before the warehouse line because a changed workplace selection reloads the
        ' warehouse list; setting the warehouse first would be lost by that reload.
        isyr.EditValue = ReadINI("FatSetting", "Isyeri", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        ambar.EditValue = ReadINI("FatSetting", "Ambar", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        ' If Fattakip is checked below, its CheckedChanged handler clears this loaded value again.
        dokizno.Text = ReadINI("FatSetting", "DokizNo", Application.StartupPath + "\" + Rstfirma + "FatSetting")

        ' A stored state is converted from text to CheckState; a missing or non-numeric value
        ' throws, and the box falls back to Unchecked.
        Try
            fattakip.CheckState = ReadINI("FatSetting", "Fattakip", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        Catch
            fattakip.CheckState = CheckState.Unchecked
        End Try
        Try
            lgvarsec.CheckState = ReadINI("FatSetting", "LgVarSecflag", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        Catch
            lgvarsec.CheckState = CheckState.Unchecked
        End Try
        Try
            fatisyrcek.CheckState = ReadINI("FatSetting", "Isyrflag", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        Catch
            fatisyrcek.CheckState = CheckState.Unchecked
        End Try
        Try
            fatambarcek.CheckState = ReadINI("FatSetting", "Ambflag", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        Catch
            fatambarcek.CheckState = CheckState.Unchecked
        End Try
        Try
            tcrislm.CheckState = ReadINI("FatSetting", "Tcrislmflag", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        Catch
            tcrislm.CheckState = CheckState.Unchecked
        End Try
        Try
            odmpln.CheckState = ReadINI("FatSetting", "OdmPlnflag", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        Catch
            odmpln.CheckState = CheckState.Unchecked
        End Try
        Try
            satel.CheckState = ReadINI("FatSetting", "Satelflag", Application.StartupPath + "\" + Rstfirma + "FatSetting")
        Catch
            satel.CheckState = CheckState.Unchecked
        End Try
    End Sub

    Private Sub fozkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles fozkod.ButtonClick
        ' ozelkodform reads the shared code type (6 here, 7 for the authorization code) and
        ' returns the pick in ozkodyetkikodusec; an empty result keeps the current text.
        ozelyetkikodukodtip = 6
        ozelkodform.ShowDialog()
        ozelkodform.Dispose()
        If ozkodyetkikodusec = "" Then Exit Sub
        fozkod.Text = ozkodyetkikodusec
    End Sub
    Private Sub fyetkod_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles fyetkod.ButtonClick
        ozelyetkikodukodtip = 7
        ozelkodform.ShowDialog()
        ozelkodform.Dispose()
        If ozkodyetkikodusec = "" Then Exit Sub
        fyetkod.Text = ozkodyetkikodusec
    End Sub
    Sub isyeriyukle()
        Dim num As Double
        Try
            ' The blank first item lets the user choose no workplace. Each entry is the
            ' three-digit padded NR, a comma and the name, for example NR 5 becomes "005,...".
            isyr.Properties.Items.Clear()
            isyr.Properties.Items.Add("")
            cmd.Connection = con
            cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" & Rstfirma & "' ORDER BY LOGICALREF ASC"
            rs = cmd.ExecuteReader
            Do While rs.Read
                num = rs("NR")
                isyr.Properties.Items.Add(num.ToString("000") & "," & rs("NAME"))
            Loop
            rs.Close()
            ' Selecting index 0 raises SelectedIndexChanged, which fills the warehouse list for
            ' the blank entry.
            isyr.SelectedIndex = 0
        Catch
            rs.Close()
            XtraMessageBox.Show("İşyerleri Yüklenirken Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    Private Sub isyr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles isyr.SelectedIndexChanged
        ambaryukle()
    End Sub
    Sub ambaryukle()
        Dim num2 As Double
        Dim isyernosu As Integer
        Try
            ' Reads the number before the first comma, so "005,..." gives 5. The blank entry does
            ' not convert, so -1 is used, and the query then matches no warehouse row.
            isyernosu = Split(isyr.Text, ",")(0)
        Catch
            isyernosu = -1
        End Try
        Try
            ambar.Properties.Items.Clear()
            ambar.Properties.Items.Add("")
            cmd.Connection = con
            ' Warehouse items use a comma plus a space, which differs from the workplace format;
            ' the saved Ambar text must match this form.
            cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR='" & Rstfirma & "' AND DIVISNR='" & isyernosu & "' ORDER BY LOGICALREF ASC"
            rs = cmd.ExecuteReader
            Do While rs.Read
                num2 = rs("NR")
                ambar.Properties.Items.Add(num2.ToString("000") & ", " & rs("NAME"))
            Loop
        Catch
            rs.Close()
            XtraMessageBox.Show("Ambarlar Yüklenirken Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        rs.Close()
        Try
            ' Setting index 0 is wrapped in a Try, so an empty or failed list raises no error
            ' here.
            ambar.SelectedIndex = 0
        Catch
        End Try
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ayarkaydet()
    End Sub
    Sub ayarkaydet()
        Dim postflag As String = ""
        ' "246" is the fallback when the key matches none of the eight combinations below.
        postflag = "246"
        ' Each radio group contributes one character, giving a three-character key such as "121",
        ' which maps to "241".
        Dim js As String = RadioGroup1.EditValue & RadioGroup2.EditValue & RadioGroup3.EditValue
        If js = "112" Then
            postflag = "247"
        ElseIf js = "212" Then
            postflag = "246"
        ElseIf js = "122" Then
            postflag = "245"
        ElseIf js = "222" Then
            postflag = "244"
        ElseIf js = "111" Then
            postflag = "243"
        ElseIf js = "121" Then
            postflag = "241"
        ElseIf js = "211" Then
            postflag = "242"
        ElseIf js = "221" Then
            postflag = "240"
        End If
        WriteINI("FatSetting", "PostFlag", postflag, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Ozkod", fozkod.Text, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Yetkod", fyetkod.Text, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Isyeri", isyr.Text, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Ambar", ambar.Text, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "DokizNo", dokizno.Text, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        ' Check states go through WriteINI and are read back in ayaryukle by converting the stored
        ' text to CheckState.
        WriteINI("FatSetting", "Isyrflag", fatisyrcek.CheckState, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Ambflag", fatambarcek.CheckState, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Tcrislmflag", tcrislm.CheckState, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "OdmPlnflag", odmpln.CheckState, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Satelflag", satel.CheckState, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "Fattakip", fattakip.CheckState, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        WriteINI("FatSetting", "LgVarSecflag", lgvarsec.CheckState, Application.StartupPath + "\" + Rstfirma + "FatSetting")
        ' The flag is set only after every value is written, so callers can rely on the file being
        ' complete when it is True.
        faturaparametretamam = True
        Me.Close()
    End Sub

    Private Sub fatisyrcek_CheckedChanged(sender As Object, e As EventArgs) Handles fatisyrcek.CheckedChanged
        ' A checked box only disables the workplace list. The selected text is still saved and
        ' restored.
        If fatisyrcek.CheckState = CheckState.Checked Then
            isyr.Enabled = False
        Else
            isyr.Enabled = True
        End If
    End Sub
    Private Sub fatambarcek_CheckedChanged(sender As Object, e As EventArgs) Handles fatambarcek.CheckedChanged
        If fatambarcek.CheckState = CheckState.Checked Then
            ambar.Enabled = False
        Else
            ambar.Enabled = True
        End If
    End Sub

    Private Sub fattakip_CheckedChanged(sender As Object, e As EventArgs) Handles fattakip.CheckedChanged
        ' When Fattakip is checked, the document number is cleared and locked, so a save then
        ' stores it empty.
        If fattakip.CheckState = CheckState.Checked Then
            dokizno.Text = ""
            dokizno.Enabled = False
        Else
            dokizno.Enabled = True
        End If
    End Sub
End Class
