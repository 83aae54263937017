' Checks each imported invoice header in konrtoledilendata, and the lines in faturasatir that
' belong to it, against database tables before transfer. Failing rows get HATA set to "1", and
' each problem is passed to Hatakaydet. For each header the code resolves the invoice type, then
' looks up the invoice number and customer code. It then checks the payment plan, trade group,
' salesperson, workplace and warehouse codes, each only when its flag allows. Every lookup reuses
' the same cmd on con, and each reader is closed before the next ExecuteReader runs. Lines are
' matched to a header through FATREF equal to the header's REF, and their item, warehouse, unit
' set and unit codes are checked.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports JALLEREN.sqlservermodul
Imports System.Data.SQLite
Imports JALLEREN.RSTGENEL

Partial Public Class ralvilorfatura
    Inherits XtraForm

    ''' <summary>
    ''' Results are written back into the DataTable rows (TUR, VAR, CARI, EFAT, HATA on headers;
    ''' TYPE, ACK, ACK2, BIRIMSETREF, BIRIMSETCODE, TXTURUNBIRIM, HATA on lines) rather than
    ''' returned. turxist only goes to 1 when at least one header resolves a type.
    ''' </summary>
    Sub hatakontrol()
        Dim TUR As String = ""
        Dim turxist As Integer = 0
        Dim cikisdepo As String = "0"
        ' This is the only call that passes True, and it runs once before any row is checked;
        ' every per-row call below passes False.
        Hatakaydet(True, Hatayeri.AMBARHATA, "")
        Dim cariref As String = ""
        Dim depo As String = ""
        ' Only the line rows are cleared here; header HATA values are only ever set to "1" further
        ' down.
        For a As Integer = 0 To faturasatir.Rows.Count - 1
            faturasatir.Rows(a)("HATA") = ""
        Next
        progresTex("Kontrol Ediliyor...")
        ' The maximum is Count - 1 so that the last loop index reaches it. For example, 5 headers
        ' give a maximum of 4 and values 0 to 4. With no headers the loop body never runs.
        progresMax(konrtoledilendata.Rows.Count - 1)
        For f As Integer = 0 To konrtoledilendata.Rows.Count - 1
            ' DoEvents lets the form handle pending events, such as whatever sets yuklemeiptal,
            ' before the flag is tested. On cancel, the headers not yet reached stay unchecked and
            ' the final type message is skipped.
            Application.DoEvents()
            progresValue(f)
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If
            ' A non-empty result from fatturbul for any header sets turxist, so the warning at the
            ' end appears only when every header produced an empty type.
            TUR = fatturbul(konrtoledilendata.Rows(f)("TURBUL").ToString)
            konrtoledilendata.Rows(f)("TUR") = TUR
            If TUR <> "" Then
                turxist = 1
            End If
            Try
                ' An empty NO marks the header, but the existence query below still runs with an
                ' empty parameter. Messages here and below are built as key, readable text and
                ' header ID, separated by "<1>". In Catch branches the key is empty and
                ' Err.Description is the text.
                If konrtoledilendata.Rows(f)("NO") = "" Then
                    konrtoledilendata.Rows(f)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(f)("NO") & "<1>" & konrtoledilendata.Rows(f)("NO") & " Fatura Numarası Yok." & "<1>" & konrtoledilendata.Rows(f)("ID"))
                End If
                cmd.Connection = con
                ' A match on either FICHENO or DOCTRACKINGNR counts as already transferred and
                ' sets VAR and HATA to "1"; no match sets VAR to "0". This table uses the
                ' sorgufirmalıdonemlı prefix, while the card tables below use sorgufirmalı.
                cmd.CommandText = "SELECT * FROM " & sorgufirmalıdonemlı & "_INVOICE WHERE FICHENO=@NO OR DOCTRACKINGNR=@NO"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@NO", konrtoledilendata.Rows(f)("NO").ToString)
                rs = cmd.ExecuteReader
                ' Read is called once, and HasRows alone decides the branch. The reader must be
                ' closed before cmd runs another ExecuteReader on the same connection, which is
                ' why every branch and Catch closes it.
                rs.Read()
                If rs.HasRows Then
                    konrtoledilendata.Rows(f)("VAR") = "1"
                    konrtoledilendata.Rows(f)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(f)("NO") & "<1>" & konrtoledilendata.Rows(f)("NO") & " Numaralı Fatura Daha Önce Aktarılmış" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                Else
                    konrtoledilendata.Rows(f)("VAR") = "0"
                End If
                rs.Close()
            Catch
                konrtoledilendata.Rows(f)("HATA") = "1"
                Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                rs.Close()
            End Try
            Try
                cmd.Connection = con
                ' Cards with CARDTYPE 22 are excluded. When a card is found, its DEFINITION_ is
                ' copied into CARI.
                cmd.CommandText = "SELECT * FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE=@CODE"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@CODE", konrtoledilendata.Rows(f)("CRKOD").ToString)
                rs = cmd.ExecuteReader
                rs.Read()
                If rs.HasRows Then
                    konrtoledilendata.Rows(f)("CARI") = rs("DEFINITION_").ToString
                    ' EFAT mapping: when ACCEPTEINV is "1", a PROFILEID of "2" gives "2" and any
                    ' other PROFILEID gives "1" (for example "3" gives "1"). When ACCEPTEINV is
                    ' not "1", or the customer is missing, EFAT is "0".
                    If rs("ACCEPTEINV").ToString = "1" Then
                        If rs("PROFILEID").ToString = "1" Then
                            konrtoledilendata.Rows(f)("EFAT") = "1"
                        ElseIf rs("PROFILEID").ToString = "2" Then
                            konrtoledilendata.Rows(f)("EFAT") = "2"
                        Else
                            konrtoledilendata.Rows(f)("EFAT") = "1"
                        End If
                    Else
                        konrtoledilendata.Rows(f)("EFAT") = "0"
                    End If
                Else
                    konrtoledilendata.Rows(f)("EFAT") = "0"
                    konrtoledilendata.Rows(f)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.CARIHATA, "<1>" & konrtoledilendata.Rows(f)("CRKOD") & "<1>" & konrtoledilendata.Rows(f)("CRKOD") & " Kodlu Cari Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                End If
                rs.Close()
            Catch
                konrtoledilendata.Rows(f)("HATA") = "1"
                Hatakaydet(False, Hatayeri.CARIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                rs.Close()
            End Try
            Try
                ' The optional checks run only when their flag is exactly "1" and the column is
                ' non-empty. A found code is written back with the value stored in the table.
                If odmplnflag = "1" And konrtoledilendata.Rows(f)("ODPLN") <> "" Then
                    cmd.Connection = con
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_PAYPLANS WHERE CODE=@CODE"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CODE", konrtoledilendata.Rows(f)("ODPLN").ToString)
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then
                        konrtoledilendata.Rows(f)("ODPLN") = rs("CODE").ToString
                    Else
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.ODMPLANHATA, "<1>" & konrtoledilendata.Rows(f)("ODPLN") & "<1>" & konrtoledilendata.Rows(f)("ODPLN") & " Kodlu Ödeme Planı Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                    End If
                    rs.Close()
                End If
            Catch
                konrtoledilendata.Rows(f)("HATA") = "1"
                Hatakaydet(False, Hatayeri.ODMPLANHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                rs.Close()
            End Try
            Try
                If ticislmflag = "1" And konrtoledilendata.Rows(f)("TICISLGRP") <> "" Then
                    cmd.Connection = con
                    ' L_TRADGRP here and LG_SLSMAN below are queried by fixed names, without the
                    ' firm prefix used for the payment plan table.
                    cmd.CommandText = "SELECT GCODE,GDEF FROM L_TRADGRP WHERE GCODE=@GCODE"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@GCODE", konrtoledilendata.Rows(f)("TICISLGRP").ToString)
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then
                        konrtoledilendata.Rows(f)("TICISLGRP") = rs("GCODE").ToString
                    Else
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.TICISLGRPHATA, "<1>" & konrtoledilendata.Rows(f)("TICISLGRP") & "<1>" & konrtoledilendata.Rows(f)("TICISLGRP") & " Kodlu Ticari İslem Grubu Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                    End If
                    rs.Close()
                End If
            Catch
                konrtoledilendata.Rows(f)("HATA") = "1"
                Hatakaydet(False, Hatayeri.TICISLGRPHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                rs.Close()
            End Try
            Try
                If satelflag = "1" And konrtoledilendata.Rows(f)("SATICI") <> "" Then
                    cmd.Connection = con
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE=@CODE"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@CODE", konrtoledilendata.Rows(f)("SATICI").ToString)
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then
                        konrtoledilendata.Rows(f)("SATICI") = rs("CODE").ToString
                    Else
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.SATELHATA, "<1>" & konrtoledilendata.Rows(f)("SATICI") & "<1>" & konrtoledilendata.Rows(f)("SATICI") & " Kodlu Satış Elemanı Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                    End If
                    rs.Close()
                End If
            Catch
                konrtoledilendata.Rows(f)("HATA") = "1"
                Hatakaydet(False, Hatayeri.SATELHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                rs.Close()
            End Try
            ' The workplace must exist for firm Rstfirma with NR equal to ISYERI; no column of the
            ' found row is used.
            If isyeriflag = "1" And konrtoledilendata.Rows(f)("ISYERI") <> "" Then
                Try
                    cmd.Connection = con
                    cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR=@FIRMNR AND NR=@NR"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@FIRMNR", Rstfirma)
                    cmd.Parameters.AddWithValue("@NR", konrtoledilendata.Rows(f)("ISYERI").ToString)
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If Not rs.HasRows Then
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.ISYERIHATA, "<1>" & konrtoledilendata.Rows(f)("ISYERI") & "<1>" & konrtoledilendata.Rows(f)("ISYERI") & " Nolu İşyeri Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(f)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.ISYERIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                    rs.Close()
                End Try
            End If
            ' Unlike the checks above, the header warehouse is checked whenever ambarflag is "1",
            ' even when AMBAR is empty. DIVISNR is the header's ISYERI, so a warehouse passes only
            ' if it sits under that workplace.
            If ambarflag = "1" Then
                Try
                    cmd.Connection = con
                    cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR=@FIRMNR AND DIVISNR=@DIVISNR AND NR=@NR"
                    cmd.Parameters.Clear()
                    cmd.Parameters.AddWithValue("@FIRMNR", Rstfirma)
                    cmd.Parameters.AddWithValue("@DIVISNR", konrtoledilendata.Rows(f)("ISYERI").ToString)
                    cmd.Parameters.AddWithValue("@NR", konrtoledilendata.Rows(f)("AMBAR").ToString)
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If Not rs.HasRows Then
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.AMBARHATA, "<1>" & konrtoledilendata.Rows(f)("AMBAR") & "<1>" & konrtoledilendata.Rows(f)("ISYERI") & " Nolu İşyerinin Altında " & konrtoledilendata.Rows(f)("AMBAR") & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(f)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.AMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                    rs.Close()
                End Try
            End If
            ' The filter is built by quoting the header REF inside a Select expression. Lines with
            ' TYPE "2" are skipped entirely. TYPE "4" and "3" jump past the item lookup but still
            ' go through the warehouse, unit set and unit checks.
            For Each drw As Data.DataRow In faturasatir.Select("FATREF = '" & konrtoledilendata.Rows(f)("REF") & "'")
                If drw("TYPE").ToString <> "2" Then
                    If drw("TYPE").ToString = "4" Then
                        GoTo iskonto
                    End If
                    If drw("TYPE").ToString = "3" Then
                        GoTo kdv
                    End If
                    Try
                        cmd.Connection = con
                        ' The item must have ACTIVE '0' and a CARDTYPE other than 22. The join to
                        ' UNITSETF is a left join, so an item without a unit set still matches.
                        cmd.CommandText = "SELECT ITEM.CARDTYPE,ITEM.CODE ITEMCODE,ITEM.NAME,ITEM.NAME3,ITEM.UNITSETREF,USET.CODE AS UNITSETCODE,USET.NAME AS UNITSETNAME FROM " & sorgufirmalı & "_ITEMS ITEM WITH(NOLOCK) LEFT OUTER JOIN " & sorgufirmalı & "_UNITSETF USET WITH(NOLOCK) ON (ITEM.UNITSETREF = USET.LOGICALREF) Where ITEM.ACTIVE='0' AND ITEM.CARDTYPE<>'22' AND ITEM.CODE=@CODE"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@CODE", drw("TXTURUNKOD").ToString)
                        rs = cmd.ExecuteReader
                        rs.Read()
                        If rs.HasRows Then
                            ' TYPE is replaced by the value mapped from the item's CARDTYPE, and
                            ' BIRIMSETREF is filled here for use by the unit set and unit checks
                            ' that follow. AcceptChanges after each write commits the row values
                            ' so they no longer show as pending edits.
                            drw("TYPE") = stoktanfaturamalzemetipibul(rs("CARDTYPE"))
                            drw("ACK") = rs("NAME").ToString
                            drw("ACK2") = rs("NAME3").ToString
                            drw("BIRIMSETREF") = rs("UNITSETREF").ToString
                            drw.AcceptChanges()
                        Else
                            ' The readable text names the line's TUR through malzemetipibul. The
                            ' line and its header are both marked.
                            Hatakaydet(False, Hatayeri.MLZHATA, "<1>" & drw("TXTURUNKOD").ToString & "<1>" & drw("TXTURUNKOD").ToString & " Kodlu " & malzemetipibul(drw("TUR").ToString) & " Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                            drw("HATA") = "1"
                            konrtoledilendata.Rows(f)("HATA") = "1"
                            drw.AcceptChanges()
                        End If
                        rs.Close()
                    Catch
                        Hatakaydet(False, Hatayeri.MLZHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                        drw("HATA") = "1"
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        drw.AcceptChanges()
                        rs.Close()
                    End Try
iskonto:
kdv:
                    ' A line warehouse is checked only when the line has one, and against the
                    ' header's ISYERI, so line and header share the same workplace.
                    If ambarflag = "1" And drw("AMBAR").ToString <> "" Then
                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR=@FIRMNR AND DIVISNR=@DIVISNR AND NR=@NR"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@FIRMNR", Rstfirma)
                            cmd.Parameters.AddWithValue("@DIVISNR", konrtoledilendata.Rows(f)("ISYERI").ToString)
                            cmd.Parameters.AddWithValue("@NR", drw("AMBAR").ToString)
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If Not rs.HasRows Then
                                Hatakaydet(False, Hatayeri.SATIRAMBARHATA, "<1>" & drw("AMBAR").ToString & "<1>" & konrtoledilendata.Rows(f)("ISYERI") & " Nolu İşyerinin Altında " & drw("AMBAR").ToString & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                                drw("HATA") = "1"
                                konrtoledilendata.Rows(f)("HATA") = "1"
                                drw.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.SATIRAMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                            drw("HATA") = "1"
                            konrtoledilendata.Rows(f)("HATA") = "1"
                            drw.AcceptChanges()
                            rs.Close()
                        End Try
                    End If
                    Try
                        cmd.Connection = con
                        ' BIRIMSETREF comes from the item lookup above. For TYPE "3" and "4"
                        ' lines, or when the item was not found, it keeps whatever value the row
                        ' already held.
                        cmd.CommandText = "SELECT LOGICALREF,CODE,NAME FROM " & sorgufirmalı & "_UNITSETF WITH(NOLOCK) Where LOGICALREF=@REF"
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@REF", drw("BIRIMSETREF").ToString)
                        rs = cmd.ExecuteReader
                        rs.Read()
                        If rs.HasRows Then
                            drw("BIRIMSETCODE") = rs("CODE").ToString
                            drw.AcceptChanges()
                        Else
                            Hatakaydet(False, Hatayeri.BIRIMSETHATA, "<1>" & drw("BIRIMSETREF").ToString & "<1>" & drw("BIRIMSETREF").ToString & " Kodlu Birim Seti Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                            drw("HATA") = "1"
                            konrtoledilendata.Rows(f)("HATA") = "1"
                            drw.AcceptChanges()
                        End If
                        rs.Close()
                    Catch
                        Hatakaydet(False, Hatayeri.BIRIMSETHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                        drw("HATA") = "1"
                        konrtoledilendata.Rows(f)("HATA") = "1"
                        drw.AcceptChanges()
                        rs.Close()
                    End Try
                    If drw("TXTURUNBIRIM").ToString <> "" Then
                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_UNITSETL WITH(NOLOCK) Where UNITSETREF=@REF AND CODE=@CODE"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@REF", drw("BIRIMSETREF").ToString)
                            cmd.Parameters.AddWithValue("@CODE", drw("TXTURUNBIRIM").ToString)
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If Not rs.HasRows Then
                                ' The first field of this message is BIRIMSETCODE itself, placed
                                ' before the first "<1>", so it has one more field than the other
                                ' messages.
                                Hatakaydet(False, Hatayeri.BIRIMHATA, drw("BIRIMSETCODE").ToString & "<1>" & drw("BIRIMSETCODE").ToString & "<1>" & drw("BIRIMSETCODE").ToString & " Kodlu Birim Setinde  " & drw("TXTURUNBIRIM").ToString & " Kodlu Birim Bulunamadı" & "<1>" & konrtoledilendata.Rows(f)("ID"))
                                drw("HATA") = "1"
                                konrtoledilendata.Rows(f)("HATA") = "1"
                                drw.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.BIRIMHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(f)("ID"))
                            drw("HATA") = "1"
                            konrtoledilendata.Rows(f)("HATA") = "1"
                            drw.AcceptChanges()
                            rs.Close()
                        End Try
                    Else
                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_UNITSETL WITH(NOLOCK) Where UNITSETREF=@REF AND LINENR='1'"
                            cmd.Parameters.Clear()
                            cmd.Parameters.AddWithValue("@REF", drw("BIRIMSETREF").ToString)
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If rs.HasRows Then
                                drw("TXTURUNBIRIM") = rs("CODE").ToString
                                drw.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                        End Try
                    End If
                End If
            Next
        Next
        ' Commits all header edits at once. Line rows were already committed one by one as they
        ' changed.
        konrtoledilendata.AcceptChanges()
        ' Shown once, after every header has been checked, and only when not a single header
        ' produced a type.
        If turxist = 0 Then
            XtraMessageBox.Show("Fatura Türü Bulunamadı.Seçeneklerden Fatura Tür Eşleştirmesini Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
