' Checks imported invoices before transfer. For each header row in konrtoledilendata it resolves
' the invoice type and confirms through SQL lookups that the number is new and that the customer,
' payment plan, trade group, salesman, division and warehouse exist. It then checks that invoice's
' rows in faturasatir for item, line warehouse, unit set and unit. Every lookup reuses the shared
' cmd, con and rs, and closes rs before the next query. A failure sets HATA to "1" and passes
' Hatakaydet a message of "<1>"-separated fields: code, text, header ID.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted T-SQL literal, e.g. A'B
    ''' becomes A''B. Convert.ToString turns Nothing and DBNull into an empty string, so lookups on
    ''' missing values compare against ''.
    ''' </summary>
    Private Function sqlmetin(ByVal deger As Object) As String
        Return Convert.ToString(deger).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs the whole check in one pass over already filled tables and needs con open, since every
    ''' query runs through cmd on it. Header checks come first, then the checks on that header's
    ''' lines. If cancelled, it returns without the final AcceptChanges or the missing-type warning.
    ''' </summary>
    Public Sub hatakontrol()

        Dim faturatur As String = ""
        ' Set to 1 once any header gets a non-empty type. It drives the single warning at the end.
        Dim faturaturvar As Integer = 0
        Dim depoz As String = "0"

        ' This is the only Hatakaydet call made with True, and it runs before any row is checked.
        ' Every error reported below passes False.
        Hatakaydet(True, Hatayeri.AMBARHATA, "")

        Dim turkodu As String = ""
        Dim cikis As String = ""

        ' Only line HATA values are cleared here. Header HATA values are never reset by this
        ' method; it only ever sets them to "1".
        For İ As Integer = 0 To faturasatir.Rows.Count - 1
            faturasatir.Rows(İ)("HATA") = ""
        Next
        progresTex("Kontrol Ediliyor...")
        ' The maximum is Count - 1 because progresValue receives the zero-based index. With 10
        ' headers the maximum is 9 and the last row reports 9.
        progresMax(konrtoledilendata.Rows.Count - 1)
        For İ As Integer = 0 To konrtoledilendata.Rows.Count - 1

            ' Pumps pending UI messages once per header, so the form stays responsive and
            ' yuklemeiptal can change while the loop runs.
            Application.DoEvents()
            progresValue(İ)
            ' On cancel, rows already checked keep their flags, but nothing after the loop runs.
            If yuklemeiptal = True Then
                progresKapat()
                Exit Sub
            End If

            ' TUR stores fatturbul's result for TURBUL. An empty result means this header's type
            ' was not resolved.
            faturatur = fatturbul(konrtoledilendata.Rows(İ)("TURBUL"))
            konrtoledilendata.Rows(İ)("TUR") = faturatur
            If faturatur <> "" Then
                faturaturvar = 1
            End If

            Try
                ' An empty number is reported, but checking continues. The duplicate query below
                ' still runs with the empty value.
                If konrtoledilendata.Rows(İ)("NO") = "" Then
                    konrtoledilendata.Rows(İ)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(İ)("NO") & "<1>" & konrtoledilendata.Rows(İ)("NO") & " Fatura Numarası Yok." & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                End If

                cmd.Connection = con
                ' A match on either FICHENO or DOCTRACKINGNR counts as already transferred. The
                ' table prefix comes from sorgufirmalıdonemlı, while the other firm tables use
                ' sorgufirmalı.
                cmd.CommandText = "SELECT * FROM " & sorgufirmalıdonemlı & "_INVOICE WHERE FICHENO='" & sqlmetin(konrtoledilendata.Rows(İ)("NO")) & "' OR DOCTRACKINGNR='" & sqlmetin(konrtoledilendata.Rows(İ)("NO")) & "'"

                rs = cmd.ExecuteReader
                ' HasRows reports whether the result had any row at all, whatever Read returned.
                ' Later lookups read field values from the first matching row that Read moved to.
                rs.Read()
                If rs.HasRows = True Then

                    ' VAR records whether the number already exists; VAR is "0" only when the
                    ' query succeeded with no match.
                    konrtoledilendata.Rows(İ)("VAR") = "1"
                    konrtoledilendata.Rows(İ)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1>" & konrtoledilendata.Rows(İ)("NO") & "<1>" & konrtoledilendata.Rows(İ)("NO") & " Numaralı Fatura Daha Önce Aktarılmış" & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                Else
                    konrtoledilendata.Rows(İ)("VAR") = "0"
                End If
                rs.Close()

            Catch
                ' On a query error the code field stays empty ("<1><1>"), and the exception text
                ' takes the place of the message.
                konrtoledilendata.Rows(İ)("HATA") = "1"
                Hatakaydet(False, Hatayeri.FATURAVARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                rs.Close()
            End Try
            Try

                cmd.Connection = con
                ' The customer card is looked up by CRKOD, and cards with CARDTYPE 22 are ignored.
                cmd.CommandText = "SELECT * FROM " & sorgufirmalı & "_CLCARD WHERE CARDTYPE<>'22' AND CODE='" & sqlmetin(konrtoledilendata.Rows(İ)("CRKOD")) & "'"
                rs = cmd.ExecuteReader
                rs.Read()
                If rs.HasRows = True Then
                    ' CARI receives the customer's DEFINITION_ for display alongside the code.
                    konrtoledilendata.Rows(İ)("CARI") = rs("DEFINITION_").ToString
                    ' EFAT becomes "0" when ACCEPTEINV is not "1" or when no card is found.
                    ' Otherwise it becomes "2" only for PROFILEID "2" and "1" for any other
                    ' profile. For example, ACCEPTEINV 1 with PROFILEID 3 gives "1".
                    If rs("ACCEPTEINV").ToString = "1" Then
                        If rs("PROFILEID").ToString = "1" Then
                            konrtoledilendata.Rows(İ)("EFAT") = "1"

                        ElseIf rs("PROFILEID").ToString = "2" Then
                            konrtoledilendata.Rows(İ)("EFAT") = "2"
                        Else
                            konrtoledilendata.Rows(İ)("EFAT") = "1"

                        End If

                    Else
                        konrtoledilendata.Rows(İ)("EFAT") = "0"

                    End If

                Else
                    konrtoledilendata.Rows(İ)("EFAT") = "0"
                    konrtoledilendata.Rows(İ)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.CARIHATA, "<1>" & konrtoledilendata.Rows(İ)("CRKOD") & "<1>" & konrtoledilendata.Rows(İ)("CRKOD") & " Kodlu Cari Bulunamadı" & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                End If
                rs.Close()

            Catch
                konrtoledilendata.Rows(İ)("HATA") = "1"
                Hatakaydet(False, Hatayeri.CARIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                rs.Close()

            End Try

            Try
                ' The payment plan is checked only when odmplnflag is "1" and the header names a
                ' plan. An empty ODPLN is accepted silently.
                If odmplnflag = "1" And konrtoledilendata.Rows(İ)("ODPLN") <> "" Then

                    cmd.Connection = con
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM " & sorgufirmalı & "_PAYPLANS WHERE CODE='" & sqlmetin(konrtoledilendata.Rows(İ)("ODPLN")) & "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = True Then

                        ' Overwrites the code with CODE exactly as stored in the table.
                        konrtoledilendata.Rows(İ)("ODPLN") = rs("CODE").ToString
                    Else

                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.ODMPLANHATA, "<1>" & konrtoledilendata.Rows(İ)("ODPLN") & "<1>" & konrtoledilendata.Rows(İ)("ODPLN") & " Kodlu Ödeme Planı Bulunamadı" & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                    End If

                    rs.Close()

                End If

            Catch
                konrtoledilendata.Rows(İ)("HATA") = "1"
                Hatakaydet(False, Hatayeri.ODMPLANHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                rs.Close()
            End Try



            Try
                ' Same pattern as the payment plan, gated by ticislmflag. L_TRADGRP is queried
                ' without the firm prefix.
                If ticislmflag = "1" And konrtoledilendata.Rows(İ)("TICISLGRP") <> "" Then

                    cmd.Connection = con
                    cmd.CommandText = "SELECT GCODE,GDEF FROM L_TRADGRP WHERE GCODE='" & sqlmetin(konrtoledilendata.Rows(İ)("TICISLGRP")) & "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = True Then

                        konrtoledilendata.Rows(İ)("TICISLGRP") = rs("GCODE").ToString
                    Else

                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.TICISLGRPHATA, "<1>" & konrtoledilendata.Rows(İ)("TICISLGRP") & "<1>" & konrtoledilendata.Rows(İ)("TICISLGRP") & " Kodlu Ticari İslem Grubu Bulunamadı" & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                    End If

                    rs.Close()

                End If

            Catch
                konrtoledilendata.Rows(İ)("HATA") = "1"
                Hatakaydet(False, Hatayeri.TICISLGRPHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                rs.Close()
            End Try

            Try

                ' Gated by satelflag, against LG_SLSMAN, which is also queried without the firm
                ' prefix. A found salesman has its code replaced by the stored CODE.
                If satelflag = "1" And konrtoledilendata.Rows(İ)("SATICI") <> "" Then


                    cmd.Connection = con
                    cmd.CommandText = "SELECT CODE,DEFINITION_ FROM LG_SLSMAN WHERE CODE='" & sqlmetin(konrtoledilendata.Rows(İ)("SATICI")) & "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = True Then

                        konrtoledilendata.Rows(İ)("SATICI") = rs("CODE").ToString
                    Else

                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.SATELHATA, "<1>" & konrtoledilendata.Rows(İ)("SATICI") & "<1>" & konrtoledilendata.Rows(İ)("SATICI") & " Kodlu Satış Elemanı Bulunamadı" & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                    End If
                    rs.Close()

                End If

            Catch
                konrtoledilendata.Rows(İ)("HATA") = "1"
                Hatakaydet(False, Hatayeri.SATELHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                rs.Close()
            End Try

            ' The Try sits inside the If, so nothing is queried when isyeriflag is off or ISYERI
            ' is empty.
            If isyeriflag = "1" And konrtoledilendata.Rows(İ)("ISYERI") <> "" Then

                Try


                    cmd.Connection = con
                    ' The division must belong to firm Rstfirma. Only existence matters, so no
                    ' field is read.
                    cmd.CommandText = "SELECT * FROM L_CAPIDIV Where FIRMNR='" & Rstfirma & "' AND NR='" & sqlmetin(konrtoledilendata.Rows(İ)("ISYERI")) & "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = False Then

                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.ISYERIHATA, "<1>" & konrtoledilendata.Rows(İ)("ISYERI") & "<1>" & konrtoledilendata.Rows(İ)("ISYERI") & " Nolu İşyeri Bulunamadı" & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(İ)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.ISYERIHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                    rs.Close()
                End Try

            End If

            ' Runs whenever ambarflag is "1", even if the header's AMBAR is empty. The warehouse
            ' must sit under the header's ISYERI division of firm Rstfirma.
            If ambarflag = "1" Then
                Try


                    cmd.Connection = con
                    cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR='" & Rstfirma & "' AND DIVISNR='" & sqlmetin(konrtoledilendata.Rows(İ)("ISYERI")) & "' AND NR='" & sqlmetin(konrtoledilendata.Rows(İ)("AMBAR")) & "'"
                    rs = cmd.ExecuteReader
                    rs.Read()
                    If rs.HasRows = False Then

                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        Hatakaydet(False, Hatayeri.AMBARHATA, "<1>" & konrtoledilendata.Rows(İ)("AMBAR") & "<1>" & konrtoledilendata.Rows(İ)("ISYERI") & " Nolu İşyerinin Altında " & konrtoledilendata.Rows(İ)("AMBAR") & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(İ)("ID"))

                    End If
                    rs.Close()
                Catch
                    konrtoledilendata.Rows(İ)("HATA") = "1"
                    Hatakaydet(False, Hatayeri.AMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                    rs.Close()

                End Try
            End If
            ' Walks the lines whose FATREF equals this header's REF, and each line check below can
            ' also flag the header.
            For Each FATSATfatura As DataRow In faturasatir.Select("FATREF = '" & konrtoledilendata.Rows(İ)("REF") & "'")

                ' Lines of type "2" skip every line check.
                If FATSATfatura("TUR").ToString <> "2" Then

                    ' Types "4" and "3" jump past the item lookup but still get the warehouse,
                    ' unit set and unit checks. Their BIRIMSETREF is whatever the row already
                    ' held, because only the item lookup fills it.
                    If FATSATfatura("TUR").ToString = "4" Then
                        GoTo dvzhsp
                    End If

                    If FATSATfatura("TUR").ToString = "3" Then
                        GoTo srvs
                    End If
                    Try
                        Dim stkmlzmiurndi As String = "0"
                        ' DEPOZITO comes from the faturaurun row whose KODU matches. If several
                        ' rows match, the last one wins; with no match it stays "0".
                        For Each stkurun As DataRow In faturaurun.Select("KODU = '" & sqlmetin(FATSATfatura("URUNKODU")) & "'")
                            stkmlzmiurndi = stkurun("DEPOZITO").ToString
                        Next

                        If stkmlzmiurndi = "1" Then
                            ' Setting "5" before the lookup makes malzemetipibul name that type in
                            ' the messages below. If the query throws, the line keeps "5".
                            FATSATfatura("TUR") = "5"
                        End If

                        cmd.Connection = con
                        ' Only items with ACTIVE '0' and a CARDTYPE other than 22 are found. An
                        ' inactive item is reported as not found.
                        cmd.CommandText = "SELECT ITEM.CARDTYPE,ITEM.CODE ITEMCODE,ITEM.NAME,ITEM.NAME3,ITEM.UNITSETREF,USET.CODE AS UNITSETCODE,USET.NAME AS UNITSETNAME FROM " & sorgufirmalı & "_ITEMS ITEM WITH(NOLOCK) LEFT OUTER JOIN " & sorgufirmalı & "_UNITSETF USET WITH(NOLOCK) ON (ITEM.UNITSETREF = USET.LOGICALREF) Where ITEM.ACTIVE='0' AND ITEM.CARDTYPE<>'22' AND ITEM.CODE='" & sqlmetin(FATSATfatura("URUNKODU")) & "'"

                        rs = cmd.ExecuteReader
                        rs.Read()
                        If rs.HasRows = True Then
                            ' A deposit-flagged product whose card maps to anything other than "5"
                            ' is reported as unsuitable. The next line still overwrites TUR with
                            ' the mapped card type.
                            If stkmlzmiurndi = "1" And stoktanfaturamalzemetipibul(rs("CARDTYPE")) <> "5" Then
                                Hatakaydet(False, Hatayeri.MLZHATA, "<1>" & FATSATfatura("URUNKODU").ToString & "<1>" & FATSATfatura("URUNKODU").ToString & " Kodlu " & malzemetipibul(FATSATfatura("TUR").ToString) & " Türü Uygun Değil<1>" & konrtoledilendata.Rows(İ)("ID"))
                                FATSATfatura("HATA") = "1"
                                konrtoledilendata.Rows(İ)("HATA") = "1"
                            End If
                            FATSATfatura("TUR") = stoktanfaturamalzemetipibul(rs("CARDTYPE"))
                            FATSATfatura("ACK") = rs("NAME").ToString
                            FATSATfatura("ACK2") = rs("NAME3").ToString
                            ' BIRIMSETREF from the item card feeds the unit-set and unit checks
                            ' below.
                            FATSATfatura("BIRIMSETREF") = rs("UNITSETREF").ToString
                            ' AcceptChanges commits the edits, so the line row goes back to
                            ' Unchanged.
                            FATSATfatura.AcceptChanges()
                        Else

                            ' The message names the type from TUR, which is still the imported
                            ' value or "5" for deposit products.
                            Hatakaydet(False, Hatayeri.MLZHATA, "<1>" & FATSATfatura("URUNKODU").ToString & "<1>" & FATSATfatura("URUNKODU").ToString & " Kodlu " & malzemetipibul(FATSATfatura("TUR").ToString) & " Bulunamadı<1>" & konrtoledilendata.Rows(İ)("ID"))
                            FATSATfatura("HATA") = "1"
                            konrtoledilendata.Rows(İ)("HATA") = "1"
                            FATSATfatura.AcceptChanges()


                        End If
                        rs.Close()

                    Catch
                        Hatakaydet(False, Hatayeri.MLZHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                        FATSATfatura("HATA") = "1"
                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        FATSATfatura.AcceptChanges()
                        rs.Close()
                    End Try
dvzsrv:

srvs:
dvzhsp:


                    ' Line warehouses are checked only when ambarflag is "1" and the line names
                    ' one. The division still comes from the header's ISYERI.
                    If ambarflag = "1" And FATSATfatura("AMBAR").ToString <> "" Then
                        Try

                            cmd.Connection = con
                            cmd.CommandText = "SELECT * FROM L_CAPIWHOUSE Where FIRMNR='" & Rstfirma & "' AND DIVISNR='" & sqlmetin(konrtoledilendata.Rows(İ)("ISYERI")) & "' AND NR='" & sqlmetin(FATSATfatura("AMBAR")) & "'"
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If rs.HasRows = False Then


                                Hatakaydet(False, Hatayeri.SATIRAMBARHATA, "<1>" & FATSATfatura("AMBAR").ToString & "<1>" & konrtoledilendata.Rows(İ)("ISYERI") & " Nolu İşyerinin Altında " & FATSATfatura("AMBAR").ToString & " Nolu Ambar Bulunamadı" & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                                FATSATfatura("HATA") = "1"
                                konrtoledilendata.Rows(İ)("HATA") = "1"
                                FATSATfatura.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.SATIRAMBARHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                            FATSATfatura("HATA") = "1"
                            konrtoledilendata.Rows(İ)("HATA") = "1"
                            FATSATfatura.AcceptChanges()
                            rs.Close()

                        End Try
                    End If

                    Try
                        cmd.Connection = con
                        ' The unit set is found by LOGICALREF. Its CODE goes into BIRIMSETCODE,
                        ' which the unit error message quotes.
                        cmd.CommandText = "SELECT LOGICALREF,CODE,NAME FROM " & sorgufirmalı & "_UNITSETF WITH(NOLOCK) Where LOGICALREF='" & sqlmetin(FATSATfatura("BIRIMSETREF")) & "'"
                        rs = cmd.ExecuteReader
                        rs.Read()
                        If rs.HasRows = True Then

                            FATSATfatura("BIRIMSETCODE") = rs("CODE")
                            FATSATfatura.AcceptChanges()
                        Else

                            Hatakaydet(False, Hatayeri.BIRIMSETHATA, "<1>" & FATSATfatura("BIRIMSETREF").ToString & "<1>" & FATSATfatura("BIRIMSETREF").ToString & " Kodlu Birim Seti Bulunamadı<1>" & konrtoledilendata.Rows(İ)("ID"))
                            FATSATfatura("HATA") = "1"
                            konrtoledilendata.Rows(İ)("HATA") = "1"
                            FATSATfatura.AcceptChanges()


                        End If
                        rs.Close()

                    Catch
                        Hatakaydet(False, Hatayeri.BIRIMSETHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                        FATSATfatura("HATA") = "1"
                        konrtoledilendata.Rows(İ)("HATA") = "1"
                        FATSATfatura.AcceptChanges()
                        rs.Close()
                    End Try

                    ' A unit given on the line must exist in that unit set. An empty unit is
                    ' filled with the set's default instead.
                    If FATSATfatura("BIRIM").ToString <> "" Then

                        Try
                            cmd.Connection = con
                            cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_UNITSETL WITH(NOLOCK) Where UNITSETREF='" & sqlmetin(FATSATfatura("BIRIMSETREF")) & "' AND CODE='" & sqlmetin(FATSATfatura("BIRIM")) & "'"
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If rs.HasRows = False Then

                                Hatakaydet(False, Hatayeri.BIRIMHATA, FATSATfatura("BIRIMSETCODE").ToString & "<1>" & FATSATfatura("BIRIMSETCODE").ToString & "<1>" & FATSATfatura("BIRIMSETCODE").ToString & " Kodlu Birim Setinde  " & FATSATfatura("BIRIM").ToString & " Kodlu Birim Bulunamadı<1>" & konrtoledilendata.Rows(İ)("ID"))
                                FATSATfatura("HATA") = "1"
                                konrtoledilendata.Rows(İ)("HATA") = "1"
                                FATSATfatura.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                            Hatakaydet(False, Hatayeri.BIRIMHATA, "<1><1>" & Err.Description & "<1>" & konrtoledilendata.Rows(İ)("ID"))
                            FATSATfatura("HATA") = "1"
                            konrtoledilendata.Rows(İ)("HATA") = "1"
                            FATSATfatura.AcceptChanges()
                            rs.Close()

                        End Try
                    Else
                        Try
                            cmd.Connection = con
                            ' LINENR 1 is taken as the set's default unit. If no such row exists
                            ' or the query fails, BIRIM stays empty and no error is recorded,
                            ' because the Catch is empty.
                            cmd.CommandText = "SELECT CODE,NAME FROM " & sorgufirmalı & "_UNITSETL WITH(NOLOCK) Where UNITSETREF='" & sqlmetin(FATSATfatura("BIRIMSETREF")) & "' AND LINENR='1'"
                            rs = cmd.ExecuteReader
                            rs.Read()
                            If rs.HasRows = True Then

                                FATSATfatura("BIRIM") = rs("CODE").ToString
                                FATSATfatura.AcceptChanges()
                            End If
                            rs.Close()
                        Catch
                        End Try
                    End If
                End If
            Next
        Next

        ' Commits all header edits, including TUR, VAR, CARI, EFAT and HATA, after every header
        ' has been checked.
        konrtoledilendata.AcceptChanges()

        ' Shown once when no header at all resolved a type. No row is flagged for this.
        If faturaturvar = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Fatura Türü Bulunamadı.Seçeneklerden Fatura Eşleştirmesini Yapınız.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

    End Sub
End Class
