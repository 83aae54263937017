' Numbers the selected grid rows from the document-number table L_LDOCNUM and later writes the
' last numbers used back to it, but only when the INI setting lgsblon is "1". Closing the SEC
' column's editor triggers sablonover. It reads the last assigned numbers of three series for the
' current year and firm, then fills NO and IRSNO on the selected rows with consecutive numbers.
' The last numbers it hands out stay in the shared fields efaturasonnumarasi, earsivsonnumarasi
' and eirssonnumarasi. faturasablonkaydet and irsaliyesablonkaydet must run after it, and they
' store those fields as LASTASGND once the user confirms.
Imports System
Imports System.Data.SqlClient
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Binding Grid"
    ''' <summary>
    ''' Renumbering runs each time an editor closes while SEC is the focused column, so ticking or
    ''' unticking a row rebuilds the numbers of every selected row.
    ''' </summary>
    Private Sub GridView1_HiddenEditor(sender As Object, e As System.EventArgs) Handles GridView1.HiddenEditor
        Dim current = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If current.FocusedColumn.FieldName = "SEC" Then
            sablonover()
        End If
    End Sub
#End Region
#Region "Şablon Üzerme"
    ''' <summary>
    ''' Each call starts again from the stored LASTASGND values, so numbers are not carried over
    ''' from an earlier pass, and rows are numbered in grid row order.
    ''' </summary>
    Sub sablonover()

        Dim sebfaturasonnumarasi As String = ""
        Dim sebfatno As Integer = 0
        Dim sebarsivsonnumarasi As String = ""
        Dim sebarsivno As Integer = 0
        Dim sebirssonnumarasi As String = ""
        Dim sebirsno As Integer = 0

        ' The key is read from a per-firm settings file in the startup folder; any value other
        ' than "1" leaves the grid and the shared fields untouched.
        Dim lgsblon As String = degiskenler.ReadINI("EFatSetting", "lgsblon", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")

        If lgsblon = "1" Then
            ' Cleared so that a series with no selected row stays empty and is then skipped by the
            ' save methods.
            efaturasonnumarasi = ""
            earsivsonnumarasi = ""
            eirssonnumarasi = ""
            cmd.Connection = con
            cmd.Parameters.Clear()
            ' @YIL and @FIRMID are added once and shared by all three SELECTs; they are cleared
            ' only after the third reader closes.
            cmd.Parameters.AddWithValue("@YIL", Now.Year)
            cmd.Parameters.AddWithValue("@FIRMID", Rstfirma)
            cmd.CommandText = "SELECT * FROM L_LDOCNUM WHERE DOCIDEN='1' AND APPMODULE ='35' AND YEAR(EFFSDATE)=@YIL AND FIRMID=@FIRMID"
            rs = cmd.ExecuteReader
            ' If several rows match, the LASTASGND of the last row read wins.
            While rs.Read
                sebfaturasonnumarasi = rs("LASTASGND").ToString
            End While
            ' The reader is closed before the next ExecuteReader on the same connection, which by
            ' default allows only one open reader.
            rs.Close()
            If sebfaturasonnumarasi <> "" Then
                ' The counter is the last nine characters read as a number, so "ABCDEFG000000041"
                ' gives 41; the stored value needs at least nine characters for this Substring
                ' call.
                sebfatno = CInt(sebfaturasonnumarasi.Substring(sebfaturasonnumarasi.Length - 9))
            End If
            cmd.Connection = con
            ' Same read for the APPMODULE 44 series, which uses DOCIDEN '2'.
            cmd.CommandText = "SELECT * FROM L_LDOCNUM WHERE DOCIDEN='2' AND APPMODULE ='44' AND YEAR(EFFSDATE)=@YIL AND FIRMID=@FIRMID"
            rs = cmd.ExecuteReader
            While rs.Read
                sebarsivsonnumarasi = rs("LASTASGND").ToString
            End While
            rs.Close()
            If sebarsivsonnumarasi <> "" Then
                sebarsivno = CInt(sebarsivsonnumarasi.Substring(sebarsivsonnumarasi.Length - 9))
            End If
            cmd.Connection = con
            ' The APPMODULE 46 series; its counter feeds the IRSNO column.
            cmd.CommandText = "SELECT * FROM L_LDOCNUM WHERE DOCIDEN='1' AND APPMODULE ='46' AND YEAR(EFFSDATE)=@YIL AND FIRMID=@FIRMID"
            rs = cmd.ExecuteReader
            While rs.Read
                sebirssonnumarasi = rs("LASTASGND").ToString
            End While
            rs.Close()
            cmd.Parameters.Clear()
            If sebirssonnumarasi <> "" Then
                sebirsno = CInt(sebirssonnumarasi.Substring(sebirssonnumarasi.Length - 9))
            End If
            Dim i As Integer
            ' EFAT picks the series. "1"/"2" take the next 35 number and the next 46 number, and
            ' "11"/"22" take only the 35 number. "3" takes the next 44 number plus a 46 number,
            ' "33" takes only the 44 number, and other codes get nothing.
            For i = 0 To GridView1.DataRowCount - 1
                If GridView1.GetRowCellValue(i, "SEC") = "1" Then
                    If GridView1.GetRowCellValue(i, "EFAT") = "1" Or _
                       GridView1.GetRowCellValue(i, "EFAT") = "2" Then
                        sebfatno = sebfatno + 1
                        ' The new number is the first seven characters of the stored value plus
                        ' the counter padded to nine digits, so after 41 the row gets
                        ' "ABCDEFG000000042". With an empty stored value the prefix is empty and
                        ' only the nine digits remain.
                        GridView1.SetRowCellValue(i, "NO", Mid(sebfaturasonnumarasi, 1, 7) & Format(sebfatno, "000000000"))
                        ' Overwritten on every matching row, so after the loop it holds the
                        ' highest number given out in this series.
                        efaturasonnumarasi = Mid(sebfaturasonnumarasi, 1, 7) & Format(sebfatno, "000000000")
                        sebirsno = sebirsno + 1
                        GridView1.SetRowCellValue(i, "IRSNO", Mid(sebirssonnumarasi, 1, 7) & Format(sebirsno, "000000000"))
                        eirssonnumarasi = Mid(sebirssonnumarasi, 1, 7) & Format(sebirsno, "000000000")
                    End If
                    If GridView1.GetRowCellValue(i, "EFAT") = "11" Or _
                       GridView1.GetRowCellValue(i, "EFAT") = "22" Then
                        sebfatno = sebfatno + 1
                        GridView1.SetRowCellValue(i, "NO", Mid(sebfaturasonnumarasi, 1, 7) & Format(sebfatno, "000000000"))
                        efaturasonnumarasi = Mid(sebfaturasonnumarasi, 1, 7) & Format(sebfatno, "000000000")
                    End If
                    If GridView1.GetRowCellValue(i, "EFAT") = "3" Then
                        sebarsivno = sebarsivno + 1
                        GridView1.SetRowCellValue(i, "NO", Mid(sebarsivsonnumarasi, 1, 7) & Format(sebarsivno, "000000000"))
                        earsivsonnumarasi = Mid(sebarsivsonnumarasi, 1, 7) & Format(sebarsivno, "000000000")
                        sebirsno = sebirsno + 1
                        GridView1.SetRowCellValue(i, "IRSNO", Mid(sebirssonnumarasi, 1, 7) & Format(sebirsno, "000000000"))
                        eirssonnumarasi = Mid(sebirssonnumarasi, 1, 7) & Format(sebirsno, "000000000")
                    End If
                    If GridView1.GetRowCellValue(i, "EFAT") = "33" Then
                        sebarsivno = sebarsivno + 1
                        GridView1.SetRowCellValue(i, "NO", Mid(sebarsivsonnumarasi, 1, 7) & Format(sebarsivno, "000000000"))
                        earsivsonnumarasi = Mid(sebarsivsonnumarasi, 1, 7) & Format(sebarsivno, "000000000")
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Persists the numbers left by the last sablonover call for the 35 and 44 series; Cancel on
    ''' the confirmation dialog leaves L_LDOCNUM unchanged.
    ''' </summary>
    Sub faturasablonkaydet()
        Dim lgsblon As String = degiskenler.ReadINI("EFatSetting", "lgsblon", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")
        If lgsblon = "1" Then
            Dim secenekklon As DialogResult = XtraMessageBox.Show("Faturaları logoya İşleyiniz. " & vbCrLf & "Faturalar Logoya Düzgün İşlendi İseŞablon Numaralarının Güncellenmesi İçin Bu Mesaja Tamam Deyiniz.", "Onay", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If secenekklon = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            cmd.Connection = con
            ' Empty when no selected row used this series, so the stored value is not overwritten.
            If efaturasonnumarasi <> "" Then
                cmd.Connection = con
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NO", efaturasonnumarasi)
                cmd.Parameters.AddWithValue("@YIL", Now.Year)
                cmd.Parameters.AddWithValue("@FIRMID", Rstfirma)
                ' The filters match the SELECT in sablonover, so the same rows that supplied the
                ' starting number are updated.
                cmd.CommandText = "UPDATE L_LDOCNUM SET LASTASGND=@NO WHERE DOCIDEN='1' AND APPMODULE ='35' AND YEAR(EFFSDATE)=@YIL AND FIRMID=@FIRMID"
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End If
            If earsivsonnumarasi <> "" Then
                cmd.Connection = con
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NO", earsivsonnumarasi)
                cmd.Parameters.AddWithValue("@YIL", Now.Year)
                cmd.Parameters.AddWithValue("@FIRMID", Rstfirma)
                cmd.CommandText = "UPDATE L_LDOCNUM SET LASTASGND=@NO WHERE DOCIDEN='2' AND APPMODULE ='44' AND YEAR(EFFSDATE)=@YIL AND FIRMID=@FIRMID"
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as faturasablonkaydet, but for the APPMODULE 46 series only.
    ''' </summary>
    Sub irsaliyesablonkaydet()
        Dim lgsblon As String = degiskenler.ReadINI("EFatSetting", "lgsblon", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")
        If lgsblon = "1" Then
            Dim secenekklon As DialogResult = XtraMessageBox.Show("İrsaliyeleri logoya İşleyiniz. " & vbCrLf & "İrsaliyeler Logoya Düzgün İşlendi İse Şablon Numaralarının Güncellenmesi İçin Bu Mesaja Tamam Deyiniz.", "Onay", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If secenekklon = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            cmd.Connection = con
            ' Empty when no selected row had EFAT "1", "2" or "3".
            If eirssonnumarasi <> "" Then
                cmd.Connection = con
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NO", eirssonnumarasi)
                cmd.Parameters.AddWithValue("@YIL", Now.Year)
                cmd.Parameters.AddWithValue("@FIRMID", Rstfirma)
                cmd.CommandText = "UPDATE L_LDOCNUM SET LASTASGND=@NO WHERE DOCIDEN='1' AND APPMODULE ='46' AND YEAR(EFFSDATE)=@YIL AND FIRMID=@FIRMID"
                cmd.ExecuteNonQuery()
                cmd.Parameters.Clear()
            End If
        End If
    End Sub
#End Region
End Class
