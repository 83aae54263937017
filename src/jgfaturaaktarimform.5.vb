' Checks imported invoice headers and their lines against the accounting database before transfer,
' marking each failing row with HATA = "1" and recording a message through Hatakaydet. For every
' header row in konrtoledilendata it runs a fixed chain of lookups on the shared cmd, con and rs
' fields. The chain checks for a duplicate invoice and the customer account, then the payment
' plan, trade group, salesperson, workplace and warehouse when their flags are "1", and finally
' the lines in faturasatir that carry the header's REF. Line checks copy names and unit-set data
' from the card they find, and the unit check reuses the unit-set reference resolved just before
' it, so the steps depend on their order.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient

Partial Public Class jgfaturaaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Takes no arguments and returns nothing: results exist only in the columns it writes (HATA,
    ''' VAR, EFAT, CARI, ODPLN, TICISLGRP, SATICI and the line columns) and in whatever Hatakaydet
    ''' records.
    ''' </summary>
    Sub hatakontrol()

        ' Holds the LOGICALREF of the current line's unit set as text; "0" means no set was
        ' resolved, and that value still goes into the unit query below.
        Dim BIRIMSETREF As String = "0"

        ' The only call that passes True and an empty message; every later call passes False with
        ' a "<1>"-separated message. It runs once, before any row is checked.
        Hatakaydet(True, Hatayeri.AMBARHATA, "")
        ' Declared outside both loops, so when a line's IOCategoryvalue is neither "1" nor "4"
        ' these keep the value from an earlier line, or "" if none has set them yet.
        Dim malzemetipi As String = ""
        Dim titletype As String = ""

        ' Line-level HATA flags are cleared for every line up front, because the loop below only
        ' ever sets them to "1" and never resets them.
        For h = 0 To faturasatir.Rows.Count - 1
            faturasatir.Rows(h)("HATA") = ""
        Next

        progresTex("Kontrol Ediliyor...")
        ' The maximum is the last index, so progresValue(j) reaches it exactly on the final header
        ' row.
        progresMax(konrtoledilendata.Rows.Count - 1)

        For j = 0 To konrtoledilendata.Rows.Count - 1
            ' Pumping messages keeps the form responsive and lets yuklemeiptal change while the
            ' loop runs. On cancel the method leaves before the final AcceptChanges, so header
            ' rows already visited keep pending changes.
            Application.DoEvents()
            progresValue(j)

            If yuklemeiptal Then
                progresKapat()
                Exit Sub
            End If


            'Fatura Varmış Kontrolü
            Try
                ' An empty invoice number is flagged here, but the duplicate query below still
                ' runs with the empty value.
                If konrtoledilendata.Rows(j)("NO") = "" Then
                    konrtoledilendata.Rows(j)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(j)("NO") & "<1>" & konrtoledilendata.Rows(j)("NO") & " Fatura Numarası Yok." & "<1>" & konrtoledilendata.Rows(j)("ID"))
                End If

                cmd.Connection = con
                ' Single quotes are doubled so each value stays inside its quoted SQL literal. A
                ' match on either FICHENO or DOCTRACKINGNR with the same TRCODE counts as already
                ' transferred. This is the only query that uses the sorgufirmalıdonemlı prefix;
                ' the card lookups use sorgufirmalı.
                cmd.CommandText = "SELECT * FROM " + sorgufirmalıdonemlı + "_INVOICE WHERE TRCODE='" + Replace(konrtoledilendata.Rows(j)("TUR").ToString, "'", "''") + "' AND (FICHENO='" + Replace(konrtoledilendata.Rows(j)("NO").ToString, "'", "''") + "' OR DOCTRACKINGNR='" + Replace(konrtoledilendata.Rows(j)("NO").ToString, "'", "''") + "')"
                rs = cmd.ExecuteReader
                rs.Read()
                ' Read moves to the first result row and HasRows reports whether any row came
                ' back; the row's values are not used, only its presence.
                If rs.HasRows Then
                    konrtoledilendata.Rows(j)("VAR") = "1"
                    konrtoledilendata.Rows(j)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(j)("NO") & "<1>" & konrtoledilendata.Rows(j)("NO") & " Numaralı Fatura Daha Önce Aktarılmış" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                Else
                    konrtoledilendata.Rows(j)("VAR") = "0"
                End If
                rs.Close()
            Catch
                konrtoledilendata.Rows(j)("HATA") = "1"
                ' Catch-branch messages leave the first segment empty and carry the exception text
                ' where a failed lookup would put its readable message, followed by the header ID.
                Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                rs.Close()
            End Try

            'Cari Kontrolü
            Try
                cmd.Connection = con
                ' Accounts with CARDTYPE '22' are excluded, so such a code is reported as not
                ' found.
                cmd.CommandText = "SELECT * FROM " + sorgufirmalı + "_CLCARD WHERE CARDTYPE<>'22' AND CODE='" + Replace(konrtoledilendata.Rows(j)("CRKOD").ToString, "'", "''") + "'"
                rs = cmd.ExecuteReader
                rs.Read()
                If rs.HasRows Then
                    konrtoledilendata.Rows(j)("CARI") = rs("DEFINITION_").ToString
                    ' EFAT comes from the account: ACCEPTEINV "1" with PROFILEID "2" gives "2",
                    ' ACCEPTEINV "1" with any other PROFILEID gives "1", and ACCEPTEINV not "1" or
                    ' a missing account gives "0". For example ACCEPTEINV 1 and PROFILEID 0 yield
                    ' "1".
                    If rs("ACCEPTEINV").ToString = "1" Then
                        If rs("PROFILEID").ToString = "1" Then
                            konrtoledilendata.Rows(j)("EFAT") = "1"
                        ElseIf rs("PROFILEID").ToString = "2" Then
                            konrtoledilendata.Rows(j)("EFAT") = "2"
                        Else
                            konrtoledilendata.Rows(j)("EFAT") = "1"
                        End If
                    Else
                        konrtoledilendata.Rows(j)("EFAT") = "0"
                    End If
                Else
                    ' A missing account also forces EFAT to "0", so no stale value survives from
                    ' an earlier run. CARI is left unchanged.
                    konrtoledilendata.Rows(j)("EFAT") = "0"
                    konrtoledilendata.Rows(j)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.CARIHATA, "<1>" & konrtoledilendata.Rows(j)("CRKOD") & "<1>" & konrtoledilendata.Rows(j)("CRKOD") & " Kodlu Cari Bulunamadı" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                End If
                rs.Close()
            Catch
                konrtoledilendata.Rows(j)("HATA") = "1"
                Hatakaydet(False, Hatayeri.CARIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                rs.Close()
            End Try

            '******************* ÖDEME PLANI KONTROLÜ ********************************************'
            If odmplnflag = "1" And konrtoledilendata.Rows(j)("ODPLN") <> "" Then

                Try
                    cmd.Connection = con
                    ' Runs only when odmplnflag is "1" and the row has a plan code; an empty code
                    ' is never looked up or reported.
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " + sorgufirmalı + "_PAYPLANS WHERE CODE='" + Replace(konrtoledilendata.Rows(j)("ODPLN").ToString, "'", "''") + "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then

                        ' On success the cell is replaced with CODE as the database returns it.
                        konrtoledilendata.Rows(j)("ODPLN") = rs("CODE").ToString

                    Else
                        konrtoledilendata.Rows(j)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.ODMPLANHATA, "<1>" & konrtoledilendata.Rows(j)("ODPLN") & "<1>" & konrtoledilendata.Rows(j)("ODPLN") & " Kodlu Ödeme Planı Bulunamadı" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                        ' The message is built before the cell is cleared because it quotes the
                        ' code; after this step the row carries an empty ODPLN.
                        konrtoledilendata.Rows(j)("ODPLN") = ""
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(j)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.ODMPLANHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                    rs.Close()
                End Try
            End If


            '******************* TİCARİ İSLEM KONTROLÜ ********************************************'
            If ticislmflag = "1" And konrtoledilendata.Rows(j)("TICISLGRP") <> "" Then

                Try
                    cmd.Connection = con
                    ' Same pattern as the payment plan: found codes are replaced by GCODE from the
                    ' table, unknown ones are reported and then blanked.
                    cmd.CommandText = "SELECT GCODE,GDEF FROM L_TRADGRP WHERE GCODE='" + Replace(konrtoledilendata.Rows(j)("TICISLGRP").ToString, "'", "''") + "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then

                        konrtoledilendata.Rows(j)("TICISLGRP") = rs("GCODE").ToString

                    Else
                        konrtoledilendata.Rows(j)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.TICISLGRPHATA, "<1>" & konrtoledilendata.Rows(j)("TICISLGRP") & "<1>" & konrtoledilendata.Rows(j)("TICISLGRP") & " Kodlu Ticari İslem Grubu Bulunamadı" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                        konrtoledilendata.Rows(j)("TICISLGRP") = ""
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(j)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.TICISLGRPHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                    rs.Close()
                End Try
            End If


            '******************* SATIŞ ELEMANI KONTROLÜ ********************************************'
            If satelflag = "1" And konrtoledilendata.Rows(j)("SATICI") <> "" Then

                Try
                    cmd.Connection = con
                    ' Same pattern again with CODE from LG_SLSMAN: found codes are replaced from
                    ' the table, unknown ones are reported and then blanked.
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE='" + Replace(konrtoledilendata.Rows(j)("SATICI").ToString, "'", "''") + "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows Then

                        konrtoledilendata.Rows(j)("SATICI") = rs("CODE").ToString

                    Else
                        konrtoledilendata.Rows(j)("HATA") = "1"
                        konrtoledilendata.Rows(j)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.SATELHATA, "<1>" & konrtoledilendata.Rows(j)("SATICI") & "<1>" & konrtoledilendata.Rows(j)("SATICI") & " Kodlu Satış Elemanı Bulunamadı" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                        konrtoledilendata.Rows(j)("SATICI") = ""
                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(j)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.SATELHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                    rs.Close()
                End Try
            End If
            '******************* İŞYERİ KONTROLÜ ********************************************'
            If isyeriflag = "1" Then
                If konrtoledilendata.Rows(j)("ISYERI") <> "" Then

                    Try
                        cmd.Connection = con
                        ' Only existence is tested; nothing from L_CAPIDIV is copied back. FIRMNR
                        ' comes from Rstfirma, which is concatenated without quote doubling.
                        cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" + Rstfirma + "' AND NR='" + Replace(konrtoledilendata.Rows(j)("ISYERI").ToString, "'", "''") + "'"
                        rs = cmd.ExecuteReader
                        rs.Read()
                        If rs.HasRows = False Then
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            Hatakaydet(False, Hatayeri.ISYERIHATA, "<1>" & konrtoledilendata.Rows(j)("ISYERI") & "<1>" & konrtoledilendata.Rows(j)("ISYERI") & " Nolu İşyeri Bulunamadı" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                        End If
                        rs.Close()
                    Catch
                        konrtoledilendata.Rows(j)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.ISYERIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                        rs.Close()
                    End Try
                End If
            End If

            '******************* AMBAR KONTROLÜ ********************************************'
            If ambarflag = "1" Then
                If konrtoledilendata.Rows(j)("AMBAR") <> "" Then
                    Try
                        cmd.Connection = con
                        ' The warehouse must exist under the header's ISYERI. That value is used
                        ' even when isyeriflag is not "1" and the workplace itself was never
                        ' checked.
                        cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR='" + Rstfirma + "' AND DIVISNR='" + Replace(konrtoledilendata.Rows(j)("ISYERI").ToString, "'", "''") + "' AND NR='" + Replace(konrtoledilendata.Rows(j)("AMBAR").ToString, "'", "''") + "'"
                        rs = cmd.ExecuteReader
                        rs.Read()
                        If rs.HasRows = False Then
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            Hatakaydet(False, Hatayeri.AMBARHATA, "<1>" & konrtoledilendata.Rows(j)("AMBAR") & "<1>" & konrtoledilendata.Rows(j)("ISYERI") & " Nolu İşyerinin Altında " & konrtoledilendata.Rows(j)("AMBAR") & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                        End If
                        rs.Close()
                    Catch
                        konrtoledilendata.Rows(j)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.AMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                        rs.Close()
                    End Try
                End If

            End If

            'Malzeme Kontrolü
            For Each dr1 As DataRow In faturasatir.Select("BOStatusvalue='1' AND InvoiceRefvalue = '" & konrtoledilendata.Rows(j)("REF").ToString & "'")
                ' Only lines with BOStatusvalue '1' whose InvoiceRefvalue equals this header's REF
                ' are visited, and lines with no Master_ReferenceCode are skipped entirely,
                ' including their warehouse and unit checks.
                If dr1("Master_ReferenceCode").ToString <> "" Then

                    ' TransTypevalue picks the card table: "4" searches _SRVCARD, "3" searches
                    ' _DECARDS, and any other value searches _ITEMS.
                    If dr1("TransTypevalue").ToString = "4" Then

                        ' IOCategoryvalue maps to the service CARDTYPE: "1" gives '1' and "4"
                        ' gives '2'. For example, a line with TransTypevalue 4 and IOCategoryvalue
                        ' 4 is looked up with CARDTYPE='2'.
                        If dr1("IOCategoryvalue").ToString = "1" Then
                            malzemetipi = "1"
                        End If
                        If dr1("IOCategoryvalue").ToString = "4" Then
                            malzemetipi = "2"
                        End If

                        Try
                            cmd.Connection = con
                            ' Only cards with ACTIVE '0' match. The LEFT OUTER JOIN still returns
                            ' the card when its unit set is missing, and UNITSETCODE then reads as
                            ' an empty string, which skips the unit-set check below.
                            cmd.CommandText = "SELECT ITEM.CODE,ITEM.DEFINITION_,ITEM.UNITSETREF,USET.CODE AS UNITSETCODE,USET.NAME AS UNITSETNAME FROM " + sorgufirmalı + "_SRVCARD ITEM WITH(NOLOCK) LEFT OUTER JOIN " + sorgufirmalı + "_UNITSETF USET WITH(NOLOCK) ON (ITEM.UNITSETREF = USET.LOGICALREF) Where ACTIVE='0' AND ITEM.CARDTYPE='" + malzemetipi + "' AND ITEM.CODE='" + Replace(dr1("Master_ReferenceCode").ToString, "'", "''") + "'"
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If rs.HasRows Then

                                dr1("ACK") = rs("DEFINITION_").ToString
                                dr1("UnitSetRefvalue") = rs("UNITSETREF").ToString
                                dr1("UnitSetRefCode") = rs("UNITSETCODE").ToString
                                ' Each write is followed by AcceptChanges so the line row stays
                                ' Unchanged and nothing here looks like a user edit pending on
                                ' faturasatir.
                                dr1.AcceptChanges()

                            Else
                                Hatakaydet(False, Hatayeri.MLZHATA, "<1>" & dr1("Master_ReferenceCode").ToString & "<1>" & dr1("Master_ReferenceCode").ToString & " Kodlu " & malzemetipibul(dr1("TransTypevalue").ToString) & " Bulunamadı<1>" & konrtoledilendata.Rows(j)("ID"))
                                dr1("HATA") = "1"
                                konrtoledilendata.Rows(j)("HATA") = "1"
                                dr1.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.MLZHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                            dr1("HATA") = "1"
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            dr1.AcceptChanges()
                            rs.Close()
                        End Try

                    ElseIf dr1("TransTypevalue").ToString = "3" Then

                        ' For this branch IOCategoryvalue "1" gives CARDTYPE '3' and "4" gives
                        ' '4'. Only the description is copied, so UnitSetRefCode keeps whatever
                        ' value the line already had.
                        If dr1("IOCategoryvalue").ToString = "1" Then
                            titletype = "3"
                        End If
                        If dr1("IOCategoryvalue").ToString = "4" Then
                            titletype = "4"
                        End If

                        Try
                            cmd.Connection = con
                            ' The DEFINITION_ value is stored as the raw field, not through
                            ' ToString, unlike the other branches.
                            cmd.CommandText = "SELECT * FROM " + sorgufirmalı + "_DECARDS WITH(NOLOCK) Where CARDTYPE='" + titletype + "' AND CODE='" + Replace(dr1("Master_ReferenceCode").ToString, "'", "''") + "'"
                            rs = cmd.ExecuteReader
                            rs.Read()

                            If rs.HasRows Then
                                dr1("ACK") = rs("DEFINITION_")
                                dr1.AcceptChanges()
                            Else
                                Hatakaydet(False, Hatayeri.MLZHATA, "<1>" & dr1("Master_ReferenceCode").ToString & "<1>" & dr1("Master_ReferenceCode").ToString & " Kodlu " & malzemetipibul(dr1("TransTypevalue").ToString) & " Bulunamadı<1>" & konrtoledilendata.Rows(j)("ID"))
                                dr1("HATA") = "1"
                                konrtoledilendata.Rows(j)("HATA") = "1"
                                dr1.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.MLZHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                            dr1("HATA") = "1"
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            dr1.AcceptChanges()
                            rs.Close()
                        End Try

                    Else

                        Try
                            cmd.Connection = con
                            ' Item cards with CARDTYPE '22' are excluded. NAME goes to ACK and
                            ' NAME3 to ACK2, and the unit-set columns are overwritten from the
                            ' card, so the import file's own values are replaced when the card is
                            ' found.
                            cmd.CommandText = "SELECT ITEM.CODE ITEMCODE,ITEM.NAME,ITEM.NAME3,ITEM.UNITSETREF,USET.CODE AS UNITSETCODE,USET.NAME AS UNITSETNAME FROM " + sorgufirmalı + "_ITEMS ITEM WITH(NOLOCK) LEFT OUTER JOIN " + sorgufirmalı + "_UNITSETF USET WITH(NOLOCK) ON (ITEM.UNITSETREF = USET.LOGICALREF) Where ITEM.ACTIVE='0' AND ITEM.CARDTYPE<>'22' AND ITEM.CODE='" + Replace(dr1("Master_ReferenceCode").ToString, "'", "''") + "'"
                            rs = cmd.ExecuteReader
                            rs.Read()

                            If rs.HasRows Then

                                dr1("ACK") = rs("NAME").ToString
                                dr1("ACK2") = rs("NAME3").ToString
                                dr1("UnitSetRefvalue") = rs("UNITSETREF").ToString
                                dr1("UnitSetRefCode") = rs("UNITSETCODE").ToString
                                dr1.AcceptChanges()

                            Else
                                Hatakaydet(False, Hatayeri.MLZHATA, "<1>" & dr1("Master_ReferenceCode").ToString & "<1>" & dr1("Master_ReferenceCode").ToString & " Kodlu " & malzemetipibul(dr1("TransTypevalue").ToString) & " Bulunamadı<1>" & konrtoledilendata.Rows(j)("ID"))
                                dr1("HATA") = "1"
                                konrtoledilendata.Rows(j)("HATA") = "1"
                                dr1.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.MLZHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                            dr1("HATA") = "1"
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            dr1.AcceptChanges()
                            rs.Close()
                        End Try

                    End If

                    ' The line's SourceWHRefvalue must exist under the header's ISYERI. This runs
                    ' whenever ambarflag is "1", even if the header has no AMBAR.
                    If ambarflag = "1" Then
                        'Sipariş Ambar Kontrolü-
                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR='" + Rstfirma + "' AND DIVISNR='" + Replace(konrtoledilendata.Rows(j)("ISYERI").ToString, "'", "''") + "' AND NR='" + Replace(dr1("SourceWHRefvalue").ToString, "'", "''") + "'"
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If rs.HasRows = False Then
                                Hatakaydet(False, Hatayeri.SATIRAMBARHATA, "<1>" & dr1("SourceWHRefvalue").ToString & "<1>" & konrtoledilendata.Rows(j)("ISYERI") & " Nolu İşyerinin Altında " & dr1("SourceWHRefvalue").ToString & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(j)("ID"))
                                dr1("HATA") = "1"
                                konrtoledilendata.Rows(j)("HATA") = "1"
                                dr1.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.SATIRAMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                            dr1("HATA") = "1"
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            dr1.AcceptChanges()
                            rs.Close()
                        End Try
                    End If


                    ' Reset for every line so one line's unit set never leaks into the next line's
                    ' unit lookup.
                    BIRIMSETREF = "0"

                    If dr1("UnitSetRefCode").ToString <> "" Then
                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT LOGICALREF,CODE,NAME FROM " + sorgufirmalı + "_UNITSETF WITH(NOLOCK) Where CODE='" + Replace(dr1("UnitSetRefCode").ToString, "'", "''") + "'"
                            rs = cmd.ExecuteReader
                            rs.Read()

                            If rs.HasRows Then
                                ' The LOGICALREF is converted to text implicitly and feeds the
                                ' UNITSETREF filter below. For example, a set found with
                                ' LOGICALREF 5 makes the unit query filter on UNITSETREF='5'.
                                BIRIMSETREF = rs("LOGICALREF")
                            Else
                                Hatakaydet(False, Hatayeri.BIRIMSETHATA, "<1>" & dr1("UnitSetRefCode").ToString & "<1>" & dr1("UnitSetRefCode").ToString & " Kodlu Birim Seti Bulunamadı<1>" & konrtoledilendata.Rows(j)("ID"))
                                dr1("HATA") = "1"
                                konrtoledilendata.Rows(j)("HATA") = "1"
                                dr1.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.BIRIMSETHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                            dr1("HATA") = "1"
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            dr1.AcceptChanges()
                            rs.Close()
                        End Try
                    End If

                    'Birim Kontrolleri
                    If dr1("UOMRefCode").ToString <> "" Then
                        Try
                            cmd.Connection = con
                            ' A unit is valid only inside the set resolved above. When the set was
                            ' missing or not found, the query filters on UNITSETREF='0'.
                            cmd.CommandText = "SELECT CODE,NAME FROM " + sorgufirmalı + "_UNITSETL WITH(NOLOCK) Where UNITSETREF='" + BIRIMSETREF + "' AND CODE='" + Replace(dr1("UOMRefCode").ToString, "'", "''") + "'"
                            rs = cmd.ExecuteReader
                            rs.Read()

                            If rs.HasRows = False Then
                                ' This message differs from the others: its first segment is the
                                ' unit-set code, followed by the unit code, the readable text and
                                ' the header ID.
                                Hatakaydet(False, Hatayeri.BIRIMHATA, dr1("UnitSetRefCode").ToString & "<1>" & dr1("UOMRefCode").ToString & "<1>" & dr1("UnitSetRefCode").ToString & " Kodlu Birim Setinde  " & dr1("UOMRefCode").ToString & " Kodlu Birim Bulunamadı<1>" & konrtoledilendata.Rows(j)("ID"))
                                dr1("HATA") = "1"
                                konrtoledilendata.Rows(j)("HATA") = "1"
                                dr1.AcceptChanges()
                            End If
                            rs.Close()

                        Catch
                            Hatakaydet(False, Hatayeri.BIRIMHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(j)("ID"))
                            dr1("HATA") = "1"
                            konrtoledilendata.Rows(j)("HATA") = "1"
                            dr1.AcceptChanges()
                            rs.Close()
                        End Try
                    End If
                End If
            Next

        Next

        ' Commits every header change made during the pass. Line rows were already committed one
        ' by one as they were written.
        konrtoledilendata.AcceptChanges()

    End Sub

End Class
