' Builds an indented XML file at the path held in xmladi that lists one dispatch note for each
' GridView1 row marked SEC = "1", with its lines taken from faturasatir, then shows a completion
' message and calls irsaliyesablonkaydet. A single root element, chosen from the TUR of grid row
' 0, wraps every dispatch. Each dispatch's lines are written in two passes: non-TUR-5 rows first,
' then TUR-5 rows. Lines with a negative price or quantity, and the TUR 2 rows directly after
' them, are not written with their amounts. Instead their amounts are collected in the scratch
' table dt and emitted as one TYPE 2 total line when the dispatch closes. Form-wide flags and
' defaults such as ambarflag, Fatambar, isyeriflag and Fatisyeri decide which optional elements
' appear and where their values come from.
Imports System.Text
Imports System.Xml
Imports DevExpress.XtraEditors

Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Logo İrsaliyesi"

    ''' <summary>
    ''' The whole file is written in this one call, so xmladi must already hold the target path and
    ''' faturasatir must hold the lines for the grid's REF values. On cancel the method returns
    ''' partway; otherwise it ends with the template step.
    ''' </summary>
    Public Sub logoirsaliyekaydet()

        ' iskontosira is 1 right after a negative line has been written, and that makes a
        ' following TUR "2" row be queued in dt instead of written. It is declared for the whole
        ' method, not per dispatch, and goes back to 0 only when an ordinary line is written.
        Dim iskontosira = 0
        Dim Topfaturaara As Double = 0
        Dim MalHizmetToplam As Double = 0
        ' dt collects the discount amounts of one dispatch, all stored as strings. Rows with ID
        ' "1000" hold the unsigned FIYAT of a negative line in GENTUTAR. Other rows hold the TUTAR
        ' of a queued TUR 2 row. The table is emptied at the end of every dispatch.
        Dim dt As New DataTable
        Dim dr As DataRow
        ' topiskon accumulates the dispatch's closing discount total; topiskon2 only holds the
        ' current rounded TUTAR while it is being added.
        Dim topiskon As Double = 0
        Dim topiskon2 As Double = 0
        dt.Rows.Clear()
        dt.Columns.Clear()
        dt.Columns.Add("ID", Type.GetType("System.String"))
        dt.Columns.Add("TUTAR", Type.GetType("System.String"))
        dt.Columns.Add("GENTUTAR", Type.GetType("System.String"))


        Dim irsbas1, irsbas2, irsbas3 As String

        ' The three keys are read from a settings file in the application folder whose name starts
        ' with sqlservermodul.Rstfirma.
        irsbas1 = degiskenler.ReadINI("EFatSetting", "irsack1", Application.StartupPath & "\" & sqlservermodul.Rstfirma & "digitalFatSetting")
        irsbas2 = degiskenler.ReadINI("EFatSetting", "irsack2", Application.StartupPath & "\" & sqlservermodul.Rstfirma & "digitalFatSetting")
        irsbas3 = degiskenler.ReadINI("EFatSetting", "irsack3", Application.StartupPath & "\" & sqlservermodul.Rstfirma & "digitalFatSetting")
        ' Encoding.Default uses the machine's default encoding, so the file's bytes depend on the
        ' system where it runs. WriteStartDocument(True) marks the declaration standalone="yes".
        Dim xmlyaz As New XmlTextWriter(xmladi, System.Text.Encoding.Default)
        xmlyaz.WriteStartDocument(True)
        xmlyaz.Formatting = System.Xml.Formatting.Indented
        xmlyaz.Indentation = 2
        'Buradaki sayı başlıklar arasındaki boşluğu belirtiyor.

        progresTex("Xml Dosyası Hazırlanıyor...")


        ' The TUR lists are wrapped in dashes so that Contains matches whole values only: "-1-"
        ' matches TUR 1 but not 13 or 26.
        Dim turbul2 As String = "-2-3-7-8-9-10-14-" 'Toptan satısta kullanılan tur degerleri
        Dim turbul As String = "-1-4-5-6-13-26-6-2-"  'alısta kullanılan tur degerleri

        ' Only grid row 0 decides the root, whether or not it is selected, so every dispatch in
        ' the file sits under that one element. The matching end call is the one after the row
        ' loop.
        If turbul2.Contains("-" & GridView1.GetRowCellValue(0, "TUR").ToString & "-") Then
            xmlyaz.WriteStartElement("SALES_DISPATCHES")
        End If
        If turbul.Contains("-" & GridView1.GetRowCellValue(0, "TUR").ToString & "-") Then
            xmlyaz.WriteStartElement("PURCHASE_DISPATCHES")
        End If

        ' The progress maximum is the last row index, but the value is only advanced for selected
        ' rows, so unselected rows are skipped in the bar.
        progresMax(GridView1.DataRowCount - 1)
        For i = 0 To GridView1.DataRowCount - 1
            If GridView1.GetRowCellValue(i, "SEC").ToString = "1" Then
                Application.DoEvents()
                progresValue(i)
                ' When cancelled, the writer is closed on a partly written document and the method
                ' returns before both the completion message and irsaliyesablonkaydet.
                If yuklemeiptal Then
                    xmlyaz.Close()
                    progresKapat()
                    Exit Sub
                End If
                ' Each selected grid row becomes one DISPATCH marked for insertion.
                xmlyaz.WriteStartElement("DISPATCH")
                'alt başlıkta elemana attıngımz özellik belirtiyor(propertie)
                xmlyaz.WriteAttributeString("DBOP", "INS") ' standart olarak bu kalacak degiscek bir sey yok.
                ' The dispatch TYPE is the row's TUR as mapped by irsaliyekaydetirsaliyetturbul;
                ' the date and time both derive from the row's TARIH.
                xmlyaz.WriteElementString("TYPE", irsaliyekaydetirsaliyetturbul(GridView1.GetRowCellValue(i, "TUR").ToString))
                xmlyaz.WriteElementString("NUMBER", GridView1.GetRowCellValue(i, "IRSNO").ToString) ' Ozel kod serisinden geliyor
                xmlyaz.WriteElementString("DATE", degiskenler.tarihduzelt(GridView1.GetRowCellValue(i, "TARIH").ToString)) 'faturatarihi
                xmlyaz.WriteElementString("TIME", degiskenler.saathesaplama(degiskenler.tarihduzelt(GridView1.GetRowCellValue(i, "TARIH").ToString))) 'fatura tarihi

                xmlyaz.WriteElementString("DOC_TRACK_NR", GridView1.GetRowCellValue(i, "DOKIZNO").ToString)  '  fatura belge izleme sıra no
                xmlyaz.WriteElementString("DOC_NUMBER", GridView1.GetRowCellValue(i, "BNO").ToString)  ' Belge numarasıBNO

                ' Fatozkod and FatyetKod are form-wide, so when set, every dispatch in the file
                ' gets the same special code and authorization code.
                If Fatozkod <> "" Then
                    xmlyaz.WriteElementString("AUXIL_CODE", Fatozkod)  ' özel kod
                End If
                If FatyetKod <> "" Then
                    xmlyaz.WriteElementString("AUTH_CODE", FatyetKod)  'yetki kodu
                End If
                ' BNO boş değil ise
                If GridView1.GetRowCellValue(i, "BNO").ToString <> "" Then
                    xmlyaz.WriteElementString("DOC_NUMBER", GridView1.GetRowCellValue(i, "BNO").ToString)     'belge no
                End If
                xmlyaz.WriteElementString("ARP_CODE", GridView1.GetRowCellValue(i, "CRKOD").ToString)     'cari kod TİP

                If GridView1.GetRowCellValue(i, "SEVKCARINO").ToString <> "" Then
                    xmlyaz.WriteElementString("ARP_CODE_SHPM", GridView1.GetRowCellValue(i, "SEVKCARINO").ToString)     'sevk cari kod
                End If
                If GridView1.GetRowCellValue(i, "SEVKHESAPKOD").ToString <> "" Then
                    xmlyaz.WriteElementString("SHIPLOC_CODE", GridView1.GetRowCellValue(i, "SEVKHESAPKOD").ToString)     ' sevk hesap kodu
                End If

                ' With ambarflag "1" the warehouse comes from the grid row and is left out when
                ' empty. Otherwise Fatambar applies to every dispatch. The same value fills both
                ' the warehouse and the cost group.
                If ambarflag = "1" Then

                    If GridView1.GetRowCellValue(i, "AMBAR").ToString <> "" Then
                        xmlyaz.WriteElementString("SOURCE_WH", GridView1.GetRowCellValue(i, "AMBAR").ToString)     ' ambar
                        xmlyaz.WriteElementString("SOURCE_COST_GRP", GridView1.GetRowCellValue(i, "AMBAR").ToString)     ' ambar
                    End If

                Else
                    If Fatambar <> "" Then
                        xmlyaz.WriteElementString("SOURCE_WH", Fatambar)     ' ambar
                        xmlyaz.WriteElementString("SOURCE_COST_GRP", Fatambar)     ' ambar
                    End If

                End If


                ' All header totals are written as "0"; the only amounts in the file are the line
                ' quantities and prices and the closing discount line.
                xmlyaz.WriteElementString("ADD_DISCOUNTS", "0")
                xmlyaz.WriteElementString("TOTAL_DISCOUNTS", "0")
                xmlyaz.WriteElementString("TOTAL_DISCOUNTED", "0")
                xmlyaz.WriteElementString("TOTAL_VAT", "0") ' GENELTOPLAM KDV TUTARI
                xmlyaz.WriteElementString("TOTAL_GROSS", "0") ' GENELTOPLAM fatrua tutarı
                xmlyaz.WriteElementString("TOTAL_NET", "0")
                xmlyaz.WriteElementString("NOTES1", GridView1.GetRowCellValue(i, "NOTES1").ToString)    'ACIKLAMA1


                ' The payment plan is written only when odmplnflag is "1" and the row has one.
                ' Unlike warehouse and division, it has no form-wide fallback.
                If odmplnflag = "1" And GridView1.GetRowCellValue(i, "ODPLN").ToString <> "" Then
                    xmlyaz.WriteElementString("PAYMENT_CODE", GridView1.GetRowCellValue(i, "ODPLN").ToString)     'ödeme plani kodu
                End If

                ' Division follows the same rule as the warehouse: taken per row when isyeriflag
                ' is "1", otherwise from Fatisyeri when that is set.
                If isyeriflag = "1" Then

                    If GridView1.GetRowCellValue(i, "ISYERI").ToString <> "" Then
                        xmlyaz.WriteElementString("DIVISION", GridView1.GetRowCellValue(i, "ISYERI").ToString)     'isyeri
                    End If

                Else
                    If Fatisyeri <> "" Then
                        xmlyaz.WriteElementString("DIVISION", Fatisyeri)     'isyeri
                    End If

                End If

                ' The creation fields record when the file is written, from the current clock, not
                ' the document's own date.
                xmlyaz.WriteElementString("CREATED_BY", "1")     'kullanıcı kod
                xmlyaz.WriteElementString("DATE_CREATED", degiskenler.tarihduzelt(Now.Date.Date))
                xmlyaz.WriteElementString("HOUR_CREATED", Hour(Now))
                xmlyaz.WriteElementString("MIN_CREATED", Minute(Now))
                xmlyaz.WriteElementString("SEC_CREATED", Second(Now))
                xmlyaz.WriteElementString("CURRSEL_TOTALS", "1")
                xmlyaz.WriteElementString("DISP_STATUS", "1")

                ' Trade group and salesman are each written only when their flag is "1" and the
                ' grid cell is non-empty.
                If ticislmflag = "1" And GridView1.GetRowCellValue(i, "TICISLGRP").ToString <> "" Then
                    xmlyaz.WriteElementString("TRADING_GRP", GridView1.GetRowCellValue(i, "TICISLGRP").ToString)     'ısletme ismi
                End If

                If satelflag = "1" And GridView1.GetRowCellValue(i, "SATICI").ToString <> "" Then
                    xmlyaz.WriteElementString("SALESMAN_CODE", GridView1.GetRowCellValue(i, "SATICI").ToString)     'satici kodu
                End If

                If SevknoTasiyiciflag = "1" And GridView1.GetRowCellValue(i, "TASIYICIKOD").ToString <> "" Then

                End If
                ' SHIPPING_AGENT is written as "001" for every dispatch.
                xmlyaz.WriteElementString("SHIPPING_AGENT", "001")


                ' Ship date, ship time and DOC_TIME all come from the current clock; only DOC_DATE
                ' is taken from the row, from BNOTARIH.
                xmlyaz.WriteElementString("SHIP_DATE", degiskenler.tarihduzelt(Now.ToShortDateString))
                xmlyaz.WriteElementString("SHIP_TIME", degiskenler.saathesaplama(Now.ToShortTimeString))
                xmlyaz.WriteElementString("DOC_DATE", degiskenler.tarihduzelt(GridView1.GetRowCellValue(i, "BNOTARIH").ToString))    'BNO TAKR
                xmlyaz.WriteElementString("DOC_TIME", degiskenler.saathesaplama(Now.ToShortTimeString))

                ' The e-document elements are added only for EFAT "1", "2", "11" or "22". Any
                ' other value, including empty, leaves all four out.
                If GridView1.GetRowCellValue(i, "EFAT").ToString = "1" Or GridView1.GetRowCellValue(i, "EFAT").ToString = "2" Or GridView1.GetRowCellValue(i, "EFAT").ToString = "11" Or GridView1.GetRowCellValue(i, "EFAT").ToString = "22" Then

                    xmlyaz.WriteElementString("EINVOICE", "2") ' "e fatura kullanıcısı mı değil mi

                    xmlyaz.WriteElementString("EDESPATCH", "1")
                    xmlyaz.WriteElementString("EINVOICE_TYPE", "1")
                    xmlyaz.WriteElementString("EARCHIVEDETR_SENDMOD", "1")
                End If
                ' TRANSACTIONS stays open across both line passes and the closing discount line,
                ' and is closed by the first of the two end calls at the end of the dispatch.
                xmlyaz.WriteStartElement("TRANSACTIONS")


                Dim dr1 As DataRow()
                ' First pass: every line whose FATREF equals this grid row's REF, except TUR "5"
                ' lines, which are written after these in the second pass.
                dr1 = faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(i, "REF").ToString & "' AND TUR<>'5'")

                'tur<>'5' iskontolar sonra yazılacak

                For Each face As DataRow In dr1
                    dr = Nothing

                    Dim miktar As Double = 0


                    Dim BirimFiyat As Double = 0

                    ' Values are converted through their text form, and anything that does not
                    ' convert becomes 0. TUR 2 rows keep price 0, and TUR 2 and 5 rows keep
                    ' quantity 0, so only other lines can have a negative parsed price or
                    ' quantity.
                    If face("TUR").ToString <> "2" Then
                        Try
                            BirimFiyat = face("BIRIMFIYAT").ToString
                        Catch
                            BirimFiyat = 0
                        End Try
                    End If


                    If face("TUR").ToString <> "2" And face("TUR").ToString <> "5" Then
                        Try
                            miktar = face("MIKTAR").ToString
                        Catch
                            miktar = 0
                        End Try

                    End If


                    ' A TUR 2 row directly after a negative line, or after another queued row, is
                    ' not written. Its TUTAR is queued with a running ID instead. Example: a
                    ' negative line followed by two TUR 2 rows leaves dt with IDs "1000", "2" and
                    ' "3".
                    If iskontosira = 1 And face("TUR").ToString = "2" Then 'miktar=0 ve tutar<>0 olan ve iskonto sıra degişken 1 ise


                        dr = dt.NewRow()
                        'burada tablomuzun ID sütununa satır sayısı kadar +1 yaptıgımız bir değeri atıyoruz.
                        dr("ID") = dt.Rows.Count + 1
                        dr("TUTAR") = CNv(face("TUTAR").ToString)
                        dr("GENTUTAR") = "0"
                        dt.Rows.Add(dr)


                    Else

                        ' Writing an ordinary line ends a run of queued TUR 2 rows. A later TUR 2
                        ' row is then written as a normal TRANSACTION with TYPE 2.
                        iskontosira = 0


                        xmlyaz.WriteStartElement("TRANSACTION")


                        ' TUR maps to the line TYPE as follows: empty gives 0, 16 gives 6 and 17
                        ' gives 7. Every other TUR value is passed through unchanged.
                        If face("TUR").ToString = "" Then
                            xmlyaz.WriteElementString("TYPE", "0") ' genellikte "mal hizmet" kullanacak
                        ElseIf face("TUR").ToString = "16" Then
                            xmlyaz.WriteElementString("TYPE", "6")
                        ElseIf face("TUR").ToString = "17" Then
                            xmlyaz.WriteElementString("TYPE", "7")
                        Else : xmlyaz.WriteElementString("TYPE", face("TUR").ToString)
                        End If
                        ' bundan sonraki kısım hizmet veya mal alış satış olaya göre değiscek amaa bu kullanım daha fazla.
                        xmlyaz.WriteElementString("MASTER_CODE", face("URUNKODU").ToString)
                        ' The line warehouse follows the same ambarflag/Fatambar rule as the
                        ' header, but reads AMBAR from the line row instead of the grid.
                        If ambarflag = "1" Then
                            If face("AMBAR").ToString <> "" Then
                                xmlyaz.WriteElementString("SOURCEINDEX", face("AMBAR").ToString) ' ambar no
                                xmlyaz.WriteElementString("SOURCECOSTGRP", face("AMBAR").ToString) ' ambar no

                            End If

                        Else
                            If Fatambar <> "" Then
                                xmlyaz.WriteElementString("SOURCEINDEX", Fatambar) ' ambar no
                                xmlyaz.WriteElementString("SOURCECOSTGRP", Fatambar) ' ambar no

                            End If
                        End If


                        ' burada eger urun fiyat alanı ya da miktarı 0 veya - ise yapıyor diyorsak burayı kullanıyoruz...
                        ' yani iskontoların iskonto band tutarında olmama durumları oldugundan oluşturulmuştur.....
                        If Math.Sign(BirimFiyat) = -1 Or Math.Sign(miktar) = -1 Then
                            ' burada kullanmamızın nedeni de iskonto tutarını urun fiyat alanına 1 yada 0 yazmak durumunda oldugumuzdan dolayıdır.
                            iskontosira = 1
                            ' bundan sonra logo gelecek amaa mınus nedeniyle imkansızlık oldugunu varsayıyoruz....

                            dr = dt.NewRow()
                            ' This is the negative branch, reached when the parsed price or
                            ' quantity is below zero. The line goes out with PRICE 0, and the
                            ' FIYAT text with its minus stripped is queued under the fixed ID
                            ' "1000". Example: BIRIMFIYAT -12.5, MIKTAR 4 and FIYAT -50 give
                            ' QUANTITY 4, PRICE 0 and a queued 50.
                            dr("ID") = "1000"
                            dr("TUTAR") = "0"
                            dr("GENTUTAR") = CNv(Replace(face("FIYAT").ToString, "-", ""))
                            dt.Rows.Add(dr)

                            ' Replace strips every minus sign in the text, so a negative quantity
                            ' is written as its absolute value.
                            xmlyaz.WriteElementString("QUANTITY", Replace(face("MIKTAR").ToString, "-", ""))
                            xmlyaz.WriteElementString("PRICE", "0")
                        Else


                            ' Ordinary lines write MIKTAR and BIRIMFIYAT as stored text, not the
                            ' parsed Double values, which are only used for the sign test.
                            xmlyaz.WriteElementString("QUANTITY", face("MIKTAR").ToString)
                            xmlyaz.WriteElementString("PRICE", face("BIRIMFIYAT").ToString)

                        End If
                        ' The line TOTAL and the VAT and net amounts are zero, while DISCOUNT_RATE
                        ' carries the row's ORAN as stored.
                        xmlyaz.WriteElementString("TOTAL", "0")

                        xmlyaz.WriteElementString("DISCOUNT_RATE", face("ORAN").ToString)

                        xmlyaz.WriteElementString("COST_DISTR", "0")

                        xmlyaz.WriteElementString("DISCOUNT_DISTR", "0")  ' iskonto kısmı


                        ' Unit and VAT rate are copied from the row's BIRIM and KDV without
                        ' checks.
                        xmlyaz.WriteElementString("UNIT_CODE", face("BIRIM").ToString)
                        xmlyaz.WriteElementString("VAT_RATE", face("KDV").ToString)
                        xmlyaz.WriteElementString("VAT_AMOUNT", "0")
                        xmlyaz.WriteElementString("VAT_BASE", "0")

                        xmlyaz.WriteElementString("BILLED", "1")


                        ' TUR 17 lines, already written with TYPE 7, are also flagged COMPOSITE.
                        If face("TUR").ToString = "17" Then 'bleşik kod varsa
                            xmlyaz.WriteElementString("COMPOSITE", "1") '  'Bileşik kod varsa
                        End If
                        xmlyaz.WriteElementString("RET_COST_TYPE", "1") 'birim maaliyet tipi

                        xmlyaz.WriteElementString("TOTAL_NET", "0")
                        xmlyaz.WriteElementString("DETAILS", "")
                        ' EDT_CURR, DETAILS and VATEXCEPT_REASON are the same fixed values on
                        ' every line.
                        xmlyaz.WriteElementString("EDT_CURR", "1") 'para birimi TL
                        xmlyaz.WriteElementString("VATEXCEPT_REASON", "kdv içermez")
                        xmlyaz.WriteEndElement()


                    End If
                Next

                Dim dr1b As DataRow()
                ' Second pass: the TUR "5" lines of the same dispatch, so they appear after all
                ' other lines. iskontosira carries over from the last line of the first pass.
                dr1b = faturasatir.Select("FATREF = '" & GridView1.GetRowCellValue(i, "REF").ToString & "' AND TUR='5'")

                For Each facesonra As DataRow In dr1b
                    dr = Nothing

                    Dim miktar As Double = 0


                    Dim BirimFiyat As Double = 0

                    ' TUR 5 rows never parse a quantity, so it stays 0 and only a negative
                    ' BIRIMFIYAT can send them to the negative branch.
                    If facesonra("TUR").ToString <> "2" Then
                        Try
                            BirimFiyat = facesonra("BIRIMFIYAT").ToString
                        Catch
                            BirimFiyat = 0
                        End Try
                    End If


                    If facesonra("TUR").ToString <> "2" And facesonra("TUR").ToString <> "5" Then
                        Try
                            miktar = facesonra("MIKTAR").ToString
                        Catch
                            miktar = 0
                        End Try

                    End If


                    If iskontosira = 1 And facesonra("TUR").ToString = "2" Then 'miktar=0 ve tutar<>0 olan ve iskonto sıra degişken 1 ise


                        dr = dt.NewRow()
                        'burada tablomuzun ID sütununa satır sayısı kadar +1 yaptıgımız bir değeri atıyoruz.
                        dr("ID") = dt.Rows.Count + 1
                        dr("TUTAR") = CNv(facesonra("TUTAR").ToString)
                        dr("GENTUTAR") = "0"
                        dt.Rows.Add(dr)


                    Else
                        ' This builds the same element layout as the first pass. Any change to the
                        ' line elements has to be made in both loops to keep the two kinds of line
                        ' alike.
                        iskontosira = 0

                        xmlyaz.WriteStartElement("TRANSACTION")


                        If facesonra("TUR").ToString = "" Then
                            xmlyaz.WriteElementString("TYPE", "0") ' genellikte "mal hizmet" kullanacak
                        ElseIf facesonra("TUR").ToString = "16" Then
                            xmlyaz.WriteElementString("TYPE", "6")
                        ElseIf facesonra("TUR").ToString = "17" Then
                            xmlyaz.WriteElementString("TYPE", "7")
                        Else : xmlyaz.WriteElementString("TYPE", facesonra("TUR").ToString)
                        End If
                        ' bundan sonraki kısım hizmet veya mal alış satış olaya göre değiscek amaa bu kullanım daha fazla.
                        xmlyaz.WriteElementString("MASTER_CODE", facesonra("URUNKODU").ToString)
                        If ambarflag = "1" Then
                            If facesonra("AMBAR").ToString <> "" Then
                                xmlyaz.WriteElementString("SOURCEINDEX", facesonra("AMBAR").ToString) ' ambar no
                                xmlyaz.WriteElementString("SOURCECOSTGRP", facesonra("AMBAR").ToString) ' ambar no

                            End If

                        Else
                            If Fatambar <> "" Then
                                xmlyaz.WriteElementString("SOURCEINDEX", Fatambar) ' ambar no
                                xmlyaz.WriteElementString("SOURCECOSTGRP", Fatambar) ' ambar no

                            End If
                        End If


                        ' A negative price here is handled exactly as in the first pass: PRICE 0
                        ' is written and the unsigned FIYAT is queued under ID "1000".
                        If Math.Sign(BirimFiyat) = -1 Or Math.Sign(miktar) = -1 Then
                            ' burada kullanmamızın nedeni de iskonto tutarını urun fiyat alanına 1 yada 0 yazmak durumunda oldugumuzdan dolayıdır.
                            iskontosira = 1
                            ' bundan sonra logo gelecek amaa mınus nedeniyle imkansızlık oldugunu varsayıyoruz....


                            dr = dt.NewRow()

                            dr("ID") = "1000"
                            dr("TUTAR") = "0"
                            dr("GENTUTAR") = CNv(Replace(facesonra("FIYAT").ToString, "-", ""))
                            dt.Rows.Add(dr)

                            xmlyaz.WriteElementString("QUANTITY", Replace(facesonra("MIKTAR").ToString, "-", ""))
                            xmlyaz.WriteElementString("PRICE", "0")
                        Else

                            xmlyaz.WriteElementString("QUANTITY", facesonra("MIKTAR").ToString)
                            xmlyaz.WriteElementString("PRICE", facesonra("BIRIMFIYAT").ToString)


                        End If
                        xmlyaz.WriteElementString("TOTAL", "0")

                        xmlyaz.WriteElementString("DISCOUNT_RATE", facesonra("ORAN").ToString)

                        xmlyaz.WriteElementString("COST_DISTR", "0")

                        xmlyaz.WriteElementString("DISCOUNT_DISTR", "0")  ' iskonto kısmı


                        xmlyaz.WriteElementString("UNIT_CODE", facesonra("BIRIM").ToString)
                        xmlyaz.WriteElementString("VAT_RATE", facesonra("KDV").ToString)
                        xmlyaz.WriteElementString("VAT_AMOUNT", "0")
                        xmlyaz.WriteElementString("VAT_BASE", "0")

                        xmlyaz.WriteElementString("BILLED", "1")

                        If facesonra("TUR").ToString = "17" Then 'bleşik kod varsa
                            xmlyaz.WriteElementString("COMPOSITE", "1") '  'Bileşik kod varsa
                        End If
                        xmlyaz.WriteElementString("RET_COST_TYPE", "1") 'birim maaliyet tipi

                        xmlyaz.WriteElementString("TOTAL_NET", "0")
                        xmlyaz.WriteElementString("DETAILS", "")
                        xmlyaz.WriteElementString("EDT_CURR", "1") 'para birimi TL
                        xmlyaz.WriteElementString("VATEXCEPT_REASON", "kdv içermez")
                        xmlyaz.WriteEndElement()


                    End If
                Next
                ' The totals restart at zero for each dispatch, while dt still holds everything
                ' queued by both passes.
                topiskon = "0"
                topiskon2 = "0"


                Dim dr2 As DataRow()
                ' ID is a string column, so the filter compares text. Rows with ID "1000" add
                ' their GENTUTAR unrounded.
                dr2 = dt.Select("ID = '1000'")

                For Each satir As DataRow In dr2

                    topiskon += CDbl(satir("GENTUTAR").ToString)

                Next
                Dim dr4 As DataRow()
                ' All other queued rows add their TUTAR rounded to two places by CRound. Example:
                ' a queued 50 plus a TUTAR of 3.456 gives 50 + 3.46 = 53.46.
                dr4 = dt.Select("ID <> '1000'")
                For Each satir2 As DataRow In dr4

                    topiskon2 = CRound(CDbl(satir2("TUTAR").ToString), 2)
                    topiskon += topiskon2
                Next
                ' The closing line is written only for a positive total, as one TYPE 2 entry with
                ' an empty MASTER_CODE. When nothing was queued, dt is empty, the total stays 0
                ' and no extra line appears.
                If Math.Sign(topiskon) = 1 Then
                    xmlyaz.WriteStartElement("TRANSACTION")
                    xmlyaz.WriteElementString("TYPE", "2")
                    xmlyaz.WriteElementString("MASTER_CODE", "")
                    xmlyaz.WriteElementString("DETAIL_LEVEL", "1")
                    xmlyaz.WriteElementString("DISCEXP_CALC", "1")
                    xmlyaz.WriteElementString("TOTAL", CVn(topiskon))
                    xmlyaz.WriteEndElement()
                End If
                ' Emptying dt here keeps one dispatch's queued amounts out of the next dispatch's
                ' total.
                dt.Rows.Clear()

                '--------------------------------
                xmlyaz.WriteEndElement()
                ' These two end calls close TRANSACTIONS and then DISPATCH, in that order.
                xmlyaz.WriteEndElement()
            End If
        Next
        ' This closes the SALES_DISPATCHES or PURCHASE_DISPATCHES root opened before the loop.
        xmlyaz.WriteEndElement()
        xmlyaz.WriteEndDocument()
        ' Close flushes and releases the file before the message box and the template step run.
        xmlyaz.Close()
        progresKapat()
        XtraMessageBox.Show("Xml Dosyası Oluşturuldu.", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' irsaliyesablonkaydet runs only after a complete file has been written, because the
        ' cancel path returns before reaching it.
        irsaliyesablonkaydet()

    End Sub
#End Region

End Class
