Imports DevExpress.XtraEditors

''' <summary>
''' Options of jgcarifisform, written to StartupPath\&lt;Rstfirma&gt;CarifisSetting where its ayaryukle reads
''' them: [CarifisSetting] Ozkod, Yetkod, Isyeri ("NNN,Name" from L_CAPIDIV), Isyrflag, Fisoto and
''' [CarifisBnk] hspcount, jkodN, lkodN. jgkasafisparametreform, jgceksenetparametreform and
''' jalvirocarifisparametreform are this form with their own file, sections, keys and flag.
''' </summary>
Public Class jgcarifisparametreform
    ' File name after Rstfirma, the settings and mapping sections, the key of the file's code, and
    ' whether the screen reads KasaKod and Fisoto.
    Protected dosya As String = "CarifisSetting", bolum As String = "CarifisSetting", hspbolum As String = "CarifisBnk", kodad As String = "jkod"
    Protected kasavar As Boolean = False, fisotovar As Boolean = True

    Private Sub jgcarifisparametreform_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Me.Close()
    End Sub

    Private Sub jgcarifisparametreform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tamam(False)
        LabelControl4.Visible = kasavar : kasakod.Visible = kasavar : fisoto.Visible = fisotovar
        isyeriyukle()
        ayaryukle()
    End Sub

    ''' <summary>The flag the caller reads after the dialog: False on open, True after a save.</summary>
    Protected Overridable Sub tamam(deger As Boolean)
        carifisparametretamam = deger
    End Sub

    Function yol() As String
        Return Application.StartupPath & "\" & Rstfirma & dosya
    End Function

    Sub isyeriyukle()
        Dim nr As Double
        Try
            isyr.Properties.Items.Clear()
            isyr.Properties.Items.Add("")
            cmd.Connection = con
            cmd.CommandText = "SELECT NR,NAME FROM L_CAPIDIV WHERE FIRMNR=@FIRMNR ORDER BY LOGICALREF ASC"
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@FIRMNR", Rstfirma)
            rs = cmd.ExecuteReader
            cmd.Parameters.Clear()
            Do While rs.Read
                nr = rs("NR")
                isyr.Properties.Items.Add(nr.ToString("000") & "," & rs("NAME"))
            Loop
            rs.Close()
        Catch
            If rs IsNot Nothing Then rs.Close()
            XtraMessageBox.Show("İşyerleri Yüklenirken Hata Oluştu..." & vbNewLine & Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
    End Sub

    ''' <summary>Shows the saved settings; each mapping as a "file code=Logo code" line.</summary>
    Sub ayaryukle()
        If Not IO.File.Exists(yol()) Then Exit Sub
        ozkod.Text = ReadINI(bolum, "Ozkod", yol())
        yetkod.Text = ReadINI(bolum, "Yetkod", yol())
        kasakod.Text = ReadINI(bolum, "KasaKod", yol())
        isyr.EditValue = ReadINI(bolum, "Isyeri", yol())
        isyrcek.Checked = ReadINI(bolum, "Isyrflag", yol()) = "1"
        fisoto.Checked = ReadINI(bolum, "Fisoto", yol()) = "1"
        hesaplar.Text = ""
        For i As Integer = 1 To Val(ReadINI(hspbolum, "hspcount", yol()))
            hesaplar.Text &= ReadINI(hspbolum, kodad & i, yol()) & "=" & ReadINI(hspbolum, "lkod" & i, yol()) & vbCrLf
        Next
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        WriteINI(bolum, "Ozkod", ozkod.Text, yol())
        WriteINI(bolum, "Yetkod", yetkod.Text, yol())
        If kasavar Then WriteINI(bolum, "KasaKod", kasakod.Text, yol())
        WriteINI(bolum, "Isyeri", isyr.Text, yol())
        WriteINI(bolum, "Isyrflag", isyrcek.CheckState, yol())
        If fisotovar Then WriteINI(bolum, "Fisoto", fisoto.CheckState, yol())
        ' One mapping per line, "file code=Logo code"; lines without "=" are left out.
        Dim say As Integer = 0
        For Each satir As String In hesaplar.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If satir.Contains("=") Then
                say += 1
                WriteINI(hspbolum, kodad & say, Trim(Split(satir, "=")(0)), yol())
                WriteINI(hspbolum, "lkod" & say, Trim(Split(satir, "=")(1)), yol())
            End If
        Next
        WriteINI(hspbolum, "hspcount", say, yol())
        tamam(True)
        Me.Close()
    End Sub
End Class
