' Checks each invoice header in konrtoledilendata and its lines in faturasatir against the company
' database before transfer. Failures are marked in HATA columns and reported through Hatakaydet.
' For every header it runs lookups on the shared cmd, rs and con: the duplicate invoice number,
' the customer card and its EFAT class, then payment plan, trade group, salesperson, division and
' warehouse checks switched on by the *flag settings. Lines whose FATREF equals the header's REF
' are then checked for item card, line warehouse, unit set and unit, and found values are written
' back into the line rows.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient


Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Kontrol"

    ''' <summary>
    ''' Runs the whole check in one pass over the headers. konrtoledilendata, faturasatir and
    ''' faturaurun must already be filled, and con must be open, because every query goes through
    ''' cmd and rs on that one connection.
    ''' </summary>
    Sub hatakontrol()
        Dim erno As String = ""
        Dim hatol As Integer = 0
        Dim solak As String = "0"
        ' Called with True and an empty message before any row is checked; every later call passes
        ' False with a "<1>"-separated message.
        Hatakaydet(True, digitalfatura.Hatayeri.AMBARHATA, "")
        ' Both lists are emptied so that they hold only the customer and item codes found missing
        ' in this run; a code is added once for each failing header or line.
        xmlcarilist.Clear()
        xmlstoklist.Clear()
        Dim ayrac1 As String = ""
        Dim ayrac2 As String = ""
        Dim efat As String, earsv As String, digsiparis As String
        ' Only the line rows have HATA blanked here; the loop below sets it back to "1" on any
        ' line check that fails.
        For i As Integer = 0 To faturasatir.Rows.Count - 1
            faturasatir.Rows(i).Item("HATA") = ""
        Next
        efat = 0
        earsv = 0
        ' Both settings come from one INI file whose path is the startup folder, a backslash,
        ' Rstfirma and the fixed name joined with no extension added. They are compared with "1"
        ' in the customer check to pick the doubled EFAT codes.
        efat = ReadINI("EFatSetting", "efatirs", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")
        earsv = ReadINI("EFatSetting", "earirs", Application.StartupPath & "\" & Rstfirma & "digitalFatSetting")
        progresTex("Kontrol Ediliyor...")
        ' The maximum is Count - 1 so that the last value passed inside the loop, i = Count - 1,
        ' fills the bar. With no headers the maximum is -1 and the loop body never runs.
        progresMax(konrtoledilendata.Rows.Count - 1)
        For i As Integer = 0 To konrtoledilendata.Rows.Count - 1
            ' Pending UI events run first, and yuklemeiptal is read right after, so a change made
            ' during those events is seen before this row's queries. Leaving here skips the final
            ' AcceptChanges and the closing message.
            Application.DoEvents()
            progresValue(i)
            If yuklemeiptal Then
                progresKapat()
                Exit Sub
            End If
            ' TUR takes fatturbul's result for the row's TURBUL text. hatol becomes 1 as soon as
            ' any row gets a non-empty result, and the message at the end depends on it.
            erno = fatturbul(konrtoledilendata.Rows(i).Item("TURBUL").ToString)
            konrtoledilendata.Rows(i).Item("TUR") = erno
            If erno <> "" Then
                hatol = 1
            End If
            'Fatura Numara Kontrolleri-----------------------------------------------------------------------------------
            Try
                ' An empty number is recorded as an error, but the duplicate query below still
                ' runs with the empty value.
                If konrtoledilendata.Rows(i).Item("NO") = "" Then
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    Hatakaydet(False, digitalfatura.Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(i).Item("NO").ToString & "<1>" & konrtoledilendata.Rows(i).Item("NO").ToString & " Fatura Numarası Yok.<1>" & konrtoledilendata.Rows(i).Item("ID").ToString)
                End If
                cmd.Connection = con
                ' Single quotes in NO are doubled before the value goes into the literal; for
                ' example A'1 becomes 'A''1'. The number is matched against both FICHENO and
                ' DOCTRACKINGNR, so a match on either column counts as already transferred.
                cmd.CommandText = "SELECT * FROM " & sorgufirmalıdonemlı & "_INVOICE WHERE FICHENO='" & konrtoledilendata.Rows(i).Item("NO").ToString.Replace("'", "''") & "' OR DOCTRACKINGNR='" & konrtoledilendata.Rows(i).Item("NO").ToString.Replace("'", "''") & "'"
                rs = cmd.ExecuteReader()
                rs.Read()
                ' HasRows reports whether the query returned any row, whatever Read returned. Any
                ' match sets VAR and HATA to "1".
                If rs.HasRows Then
                    konrtoledilendata.Rows(i).Item("VAR") = "1"
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    Hatakaydet(False, digitalfatura.Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(i).Item("NO").ToString & "<1>" & konrtoledilendata.Rows(i).Item("NO").ToString & " Numaralı Fatura Daha Önce Aktarılmış<1>" & konrtoledilendata.Rows(i).Item("ID").ToString)
                Else
                    konrtoledilendata.Rows(i).Item("VAR") = "0"
                End If
                ' The reader is closed before the next query, here and in each Catch, because a
                ' SqlConnection without multiple active result sets allows only one open reader.
                rs.Close()
            Catch
                konrtoledilendata.Rows(i).Item("HATA") = "1"
                ' In error messages the first two "<1>" fields are empty and the exception text
                ' takes the third; found-value errors carry the code in the second field instead.
                Hatakaydet(False, digitalfatura.Hatayeri.FATURAVARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                rs.Close()
            End Try

            'CARİKART KONTROLLARI------------------------------------------------------------------------------------------
            Try

                '-------------------------------------------------------------Cari Var mı Kontrolleri----------------------------------------------------------------
                cmd.Connection = con
                ' Cards with CARDTYPE '22' are excluded. On a match, CARI takes DEFINITION_ and
                ' EFAT is set from ACCEPTEINV and PROFILEID below.
                cmd.CommandText = "SELECT * FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE='" & konrtoledilendata.Rows(i).Item("CRKOD").ToString.Replace("'", "''") & "'"
                rs = cmd.ExecuteReader()
                rs.Read()
                If rs.HasRows Then
                    konrtoledilendata.Rows(i).Item("CARI") = rs("DEFINITION_").ToString
                    ' EFAT codes: ACCEPTEINV "1" with PROFILEID "2" gives "2"; with any other
                    ' PROFILEID it gives "1"; ACCEPTEINV not "1" gives "3". The code is doubled
                    ' ("11", "22", "33") when the matching INI setting is "1". For example,
                    ' ACCEPTEINV 1, PROFILEID 2 and efat "1" give "22".
                    If rs("ACCEPTEINV").ToString = "1" Then
                        If rs("PROFILEID").ToString = "1" Then
                            konrtoledilendata.Rows(i).Item("EFAT") = "1"
                            If efat = "1" Then
                                konrtoledilendata.Rows(i).Item("EFAT") = "11"
                            End If
                        ElseIf rs("PROFILEID").ToString = "2" Then
                            konrtoledilendata.Rows(i).Item("EFAT") = "2"
                            If efat = "1" Then
                                konrtoledilendata.Rows(i).Item("EFAT") = "22"
                            End If
                        Else
                            konrtoledilendata.Rows(i).Item("EFAT") = "1"
                            If efat = "1" Then
                                konrtoledilendata.Rows(i).Item("EFAT") = "11"
                            End If
                        End If
                    Else
                        konrtoledilendata.Rows(i).Item("EFAT") = "3"
                        If earsv = "1" Then
                            konrtoledilendata.Rows(i).Item("EFAT") = "33"
                        End If
                    End If
                Else
                    ' A missing card sets EFAT to "0", marks the header, and queues CRKOD in
                    ' xmlcarilist.
                    konrtoledilendata.Rows(i).Item("EFAT") = "0"
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    xmlcarilist.Add(konrtoledilendata.Rows(i).Item("CRKOD"))
                    Hatakaydet(False, digitalfatura.Hatayeri.CARIHATA, "<1>" & konrtoledilendata.Rows(i).Item("CRKOD") & "<1>" & konrtoledilendata.Rows(i).Item("CRKOD") & " Kodlu Cari Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                End If
                rs.Close()
            Catch
                konrtoledilendata.Rows(i).Item("HATA") = "1"
                Hatakaydet(False, digitalfatura.Hatayeri.CARIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                rs.Close()
            End Try


            'Ödeme Planı Kontrolü
            Try
                ' Runs only when odmplnflag is "1" and the row has a plan code. On a match, the
                ' row value is replaced by CODE as stored in the database.
                If odmplnflag = "1" And konrtoledilendata.Rows(i).Item("ODPLN") <> "" Then
                    cmd.Connection = con
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_PAYPLANS WHERE CODE='" & konrtoledilendata.Rows(i).Item("ODPLN").ToString.Replace("'", "''") & "'"
                    rs = cmd.ExecuteReader()
                    rs.Read()
                    If rs.HasRows Then
                        konrtoledilendata.Rows(i).Item("ODPLN") = rs("CODE").ToString
                    Else
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, digitalfatura.Hatayeri.ODMPLANHATA, "<1>" & konrtoledilendata.Rows(i).Item("ODPLN") & "<1>" & konrtoledilendata.Rows(i).Item("ODPLN") & " Kodlu Ödeme Planı Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                    End If
                    rs.Close()
                End If
            Catch
                konrtoledilendata.Rows(i).Item("HATA") = "1"
                Hatakaydet(False, digitalfatura.Hatayeri.ODMPLANHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))

                rs.Close()
            End Try


            'TICISLGRP Kontrolü
            Try
                ' Same pattern for the trade group. This table name has no company prefix.
                If ticislmflag = "1" And konrtoledilendata.Rows(i).Item("TICISLGRP") <> "" Then
                    cmd.Connection = con
                    cmd.CommandText = "SELECT GCODE,GDEF FROM L_TRADGRP WHERE GCODE='" & konrtoledilendata.Rows(i).Item("TICISLGRP").ToString.Replace("'", "''") & "'"
                    rs = cmd.ExecuteReader()
                    rs.Read()
                    If rs.HasRows Then
                        konrtoledilendata.Rows(i).Item("TICISLGRP") = rs("GCODE").ToString
                    Else
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, digitalfatura.Hatayeri.TICISLGRPHATA, "<1>" & konrtoledilendata.Rows(i).Item("TICISLGRP") & "<1>" & konrtoledilendata.Rows(i).Item("TICISLGRP") & " Kodlu Ticari İslem Grubu Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                    End If
                    rs.Close()
                End If

            Catch
                konrtoledilendata.Rows(i).Item("HATA") = "1"
                Hatakaydet(False, digitalfatura.Hatayeri.TICISLGRPHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                rs.Close()
            End Try

            'SATICI Kontrolü
            Try
                ' Same pattern for the salesperson, also in a table without a prefix variable.
                If satelflag = "1" And konrtoledilendata.Rows(i).Item("SATICI") <> "" Then
                    cmd.Connection = con
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE='" & konrtoledilendata.Rows(i).Item("SATICI").ToString.Replace("'", "''") & "'"
                    rs = cmd.ExecuteReader()
                    rs.Read()
                    If rs.HasRows Then
                        konrtoledilendata.Rows(i).Item("SATICI") = rs("CODE").ToString
                    Else
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, digitalfatura.Hatayeri.SATELHATA, "<1>" & konrtoledilendata.Rows(i).Item("SATICI") & "<1>" & konrtoledilendata.Rows(i).Item("SATICI") & " Kodlu Satış Elemanı Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                    End If
                    rs.Close()
                End If
            Catch
                konrtoledilendata.Rows(i).Item("HATA") = "1"
                Hatakaydet(False, digitalfatura.Hatayeri.SATELHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                rs.Close()
            End Try
            'İŞLEMLER----------------------------------------------------------------------------------------------------------------------
            'İŞYERİ KONTROLÜ
            If isyeriflag = "1" And konrtoledilendata.Rows(i).Item("ISYERI") <> "" Then
                Try
                    cmd.Connection = con
                    cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" & Rstfirma & "' AND NR='" & konrtoledilendata.Rows(i).Item("ISYERI").ToString.Replace("'", "''") & "'"
                    rs = cmd.ExecuteReader()
                    rs.Read()
                    If rs.HasRows Then
                    Else
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, digitalfatura.Hatayeri.ISYERIHATA, "<1>" & konrtoledilendata.Rows(i).Item("ISYERI") & "<1>" & konrtoledilendata.Rows(i).Item("ISYERI") & " Nolu İşyeri Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    Hatakaydet(False, digitalfatura.Hatayeri.ISYERIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                    rs.Close()
                End Try
            End If
            'AMBAR KONTROLÜ ------------------------------------------------------------------------------------------------------
            If ambarflag = "1" Then
                Try
                    cmd.Connection = con
                    cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR='" & Rstfirma & "' AND DIVISNR='" & konrtoledilendata.Rows(i).Item("ISYERI").ToString.Replace("'", "''") & "' AND NR='" & konrtoledilendata.Rows(i).Item("AMBAR").ToString.Replace("'", "''") & "'"
                    rs = cmd.ExecuteReader()
                    rs.Read()
                    If rs.HasRows Then
                    Else
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        Hatakaydet(False, digitalfatura.Hatayeri.AMBARHATA, "<1>" & konrtoledilendata.Rows(i).Item("AMBAR") & "<1>" & konrtoledilendata.Rows(i).Item("ISYERI") & " Nolu İşyerinin Altında " & konrtoledilendata.Rows(i).Item("AMBAR") & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                    Hatakaydet(False, digitalfatura.Hatayeri.AMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                    rs.Close()
                End Try
            End If
            'Satır Kontrolü-----------------------------------------------------------------------------------------------------------------------------
            Dim foundRows() As DataRow
            ' Picks the lines of this header; for example, REF 7 selects the lines whose FATREF is
            ' '7'.
            foundRows = faturasatir.Select("FATREF = '" & konrtoledilendata.Rows(i).Item("REF") & "'")
            For Each irow As DataRow In foundRows
                ' Lines of TUR "2" skip every line check. Lines of TUR "4" or "3" skip only the
                ' item lookup and still get the warehouse, unit set and unit checks. All other
                ' lines get all four.
                If irow.Item("TUR").ToString = "2" Then
                Else
                    If irow.Item("TUR").ToString = "4" Then
                    Else
                        If irow.Item("TUR").ToString = "3" Then
                        Else
                            Try
                                digsiparis = "0"
                                ' Matching faturaurun rows can retype the line: DEPOZITO "1" sets
                                ' TUR to "5", then TIPI "5" sets it to "1". On one product row
                                ' with both flags, "1" wins, and across several matching rows the
                                ' last one wins. The new TUR feeds the item-type word in the
                                ' missing-item message.
                                Dim selectUrun() As DataRow = faturaurun.Select("KODU = '" & irow.Item("URUNKODU").ToString.Replace("'", "''") & "'")
                                For Each irow1 As DataRow In selectUrun
                                    If irow1("DEPOZITO").ToString = "1" Then
                                        irow("TUR") = "5"
                                    End If
                                    If irow1("TIPI").ToString = "5" Then
                                        irow("TUR") = "1"
                                    End If
                                Next
                                cmd.Connection = con
                                ' The item must have ACTIVE '0' and CARDTYPE not '22'. NAME, NAME3
                                ' and UNITSETREF are copied into the line, and UNITSETREF drives
                                ' the unit set and unit checks below.
                                cmd.CommandText = "SELECT ITEM.CARDTYPE,ITEM.CODE ITEMCODE,ITEM.NAME,ITEM.NAME3,ITEM.UNITSETREF,USET.CODE AS UNITSETCODE,USET.NAME AS UNITSETNAME FROM " & sorgufirmalı & "_ITEMS ITEM WITH(NOLOCK) LEFT OUTER JOIN " & sorgufirmalı & "_UNITSETF USET WITH(NOLOCK) ON (ITEM.UNITSETREF = USET.LOGICALREF) Where ITEM.ACTIVE='0' AND ITEM.CARDTYPE<>'22' AND ITEM.CODE='" & irow.Item("URUNKODU").ToString.Replace("'", "''") & "'"
                                rs = cmd.ExecuteReader()
                                rs.Read()
                                If rs.HasRows Then
                                    irow("ACK") = rs("NAME").ToString
                                    irow("ACK2") = rs("NAME3").ToString
                                    irow("BIRIMSETREF") = rs("UNITSETREF").ToString
                                    ' Commits the copied values so the line row is in the
                                    ' Unchanged state again.
                                    irow.AcceptChanges()
                                Else
                                    ' A missing item queues its code in xmlstoklist and marks both
                                    ' the line and its header.
                                    xmlstoklist.Add(irow.Item("URUNKODU").ToString)
                                    Hatakaydet(False, digitalfatura.Hatayeri.MLZHATA, "<1>" & irow.Item("URUNKODU").ToString & "<1>" & irow.Item("URUNKODU").ToString & " Kodlu " & malzemetipibul(irow.Item("TUR").ToString) & " Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                                    irow.Item("HATA") = "1"
                                    konrtoledilendata.Rows(i).Item("HATA") = "1"
                                    irow.AcceptChanges()
                                End If
                                rs.Close()
                            Catch
                                Hatakaydet(False, digitalfatura.Hatayeri.MLZHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                                irow.Item("HATA") = "1"
                                konrtoledilendata.Rows(i).Item("HATA") = "1"
                                irow.AcceptChanges()
                                rs.Close()
                            End Try
                        End If
                    End If
                    ' SATIR ambar kontrolü-----------------------------------------------------------------------------------------
                    If ambarflag = "1" And irow.Item("AMBAR").ToString <> "" Then
                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR='" & Rstfirma & "' AND DIVISNR='" & konrtoledilendata.Rows(i).Item("ISYERI").ToString.Replace("'", "''") & "' AND NR='" & irow.Item("AMBAR").ToString.Replace("'", "''") & "'"
                            rs = cmd.ExecuteReader()
                            rs.Read()
                            If rs.HasRows Then
                            Else
                                Hatakaydet(False, digitalfatura.Hatayeri.SATIRAMBARHATA, "<1>" & irow.Item("AMBAR").ToString & "<1>" & konrtoledilendata.Rows(i).Item("ISYERI") & " Nolu İşyerinin Altında " & irow.Item("AMBAR").ToString & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                                irow.Item("HATA") = "1"
                                konrtoledilendata.Rows(i).Item("HATA") = "1"
                                irow.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, digitalfatura.Hatayeri.SATIRAMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                            irow.Item("HATA") = "1"
                            konrtoledilendata.Rows(i).Item("HATA") = "1"
                            irow.AcceptChanges()
                            rs.Close()
                        End Try
                    End If
                    'BİRİM SET KODU BUL---------------------------------------------------------------------------------------------------
                    Try
                        cmd.Connection = con
                        ' BIRIMSETREF comes from the item lookup above. When that lookup failed or
                        ' was skipped, the row's earlier value is used, and a second error can be
                        ' recorded for the same line. The message names the BIRIMSETREF searched.
                        cmd.CommandText = "SELECT LOGICALREF,CODE,NAME FROM " & sorgufirmalı & "_UNITSETF WITH(NOLOCK) Where LOGICALREF='" & irow("BIRIMSETREF").ToString.Replace("'", "''") & "'"
                        rs = cmd.ExecuteReader()
                        rs.Read()
                        If rs.HasRows Then
                            ' BIRIMSETCODE is shown in the missing-unit message below. If this
                            ' lookup fails, that message shows whatever value the row already
                            ' held.
                            irow("BIRIMSETCODE") = rs("CODE")
                            irow.AcceptChanges()
                        Else
                            Hatakaydet(False, digitalfatura.Hatayeri.BIRIMSETHATA, "<1>" & irow.Item("BIRIMSETREF").ToString & "<1>" & irow.Item("BIRIMSETREF").ToString & " Kodlu Birim Seti Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                            irow.Item("HATA") = "1"
                            konrtoledilendata.Rows(i).Item("HATA") = "1"
                            irow.AcceptChanges()
                        End If
                        rs.Close()
                    Catch
                        Hatakaydet(False, digitalfatura.Hatayeri.BIRIMSETHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                        irow.Item("HATA") = "1"
                        konrtoledilendata.Rows(i).Item("HATA") = "1"
                        irow.AcceptChanges()
                        rs.Close()
                    End Try

                    'BİRİM KONTROLÜ---------------------------------------------------------------------------------------------------
                    If irow("BIRIM").ToString <> "" Then
                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_UNITSETL WITH(NOLOCK) Where UNITSETREF='" & irow("BIRIMSETREF").ToString.Replace("'", "''") & "' AND CODE='" & irow("BIRIM").ToString.Replace("'", "''") & "'"
                            rs = cmd.ExecuteReader()
                            rs.Read()
                            If rs.HasRows Then
                            Else
                                ' This message puts the unit set code in the first field too, so
                                ' all four "<1>" fields are filled, unlike the other found-value
                                ' messages.
                                Hatakaydet(False, digitalfatura.Hatayeri.BIRIMHATA, "" & irow.Item("BIRIMSETCODE").ToString & "<1>" & irow.Item("BIRIMSETCODE").ToString & "<1>" & irow.Item("BIRIMSETCODE").ToString & " Kodlu Birim Setinde  " & irow.Item("BIRIM").ToString & " Kodlu Birim Bulunamadı" & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                                irow.Item("HATA") = "1"
                                konrtoledilendata.Rows(i).Item("HATA") = "1"
                                irow.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, digitalfatura.Hatayeri.BIRIMHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(i).Item("ID"))
                            irow.Item("HATA") = "1"
                            konrtoledilendata.Rows(i).Item("HATA") = "1"
                            irow.AcceptChanges()
                            rs.Close()
                        End Try
                    Else
                        Try
                            cmd.Connection = con
                            ' The unit with LINENR '1' in the set becomes the default. If none is
                            ' found, BIRIM stays empty with no error, and any exception here is
                            ' discarded.
                            cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_UNITSETL WITH(NOLOCK) Where UNITSETREF='" & irow("BIRIMSETREF").ToString.Replace("'", "''") & "' AND LINENR='1'"
                            rs = cmd.ExecuteReader()
                            rs.Read()
                            If rs.HasRows Then
                                irow("BIRIM") = rs("CODE").ToString
                                irow.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                        End Try

                    End If
                End If
            Next

        Next
        ' Commits all header edits made by the checks once every row is done.
        konrtoledilendata.AcceptChanges()
        ' hatol stays 0 only when no header got a non-empty TUR, which includes the case of no
        ' headers at all. Only then is the user warned to set up invoice type matching.
        If hatol = 0 Then
            XtraMessageBox.Show("Fatura Türü Bulunamadı.Seçeneklerden Fatura Eşleştirmesini Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub


#End Region

End Class
