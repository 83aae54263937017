' Reads per-company import settings from an INI-style file into this form's shared fields, and
' manages the error lists kept in degiskenler for the import. Hatakaydet is the single write path:
' it clears every list or adds one deduplicated entry to the list chosen by a Hatayeri value.
' hataformuAc reads those same lists back, joins the third "<1>"-separated part of every entry,
' and opens jalvirofaturahalariform only when that text is not empty. BarButtonItem1 opens the
' same form for the grid's focused row instead, passing its ID through
' degiskenler.jalvirofatselectid. A check-state change on RepositoryItemCheckEdit2 calls
' aktarilankontrol.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Xml
Imports System.Management
Partial Public Class jalvirofatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads the import settings from a per-company file in the startup folder, named by Rstfirma
    ''' followed by "JalviRoFatSetting" with no extension. If that file is missing, only the six
    ''' fields reset below change, and every flag keeps whatever value it held before.
    ''' </summary>
    Public Sub faturaayaroku()
        ' "246" stays in postvalue only when the settings file is absent; when the file exists,
        ' the PostFlag read below always replaces it.
        postvalue = "246"
        Fatozkod = ""
        FatyetKod = ""
        Fatisyeri = ""
        Fatambar = ""
        Fatdokizno = ""
        ' The same path expression is rebuilt for every ReadINI call below, so renaming the
        ' settings file means changing each occurrence.
        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting") Then
            ' These four reads sit outside any Try, so an exception from ReadINI here ends the
            ' method and reaches the caller, unlike the guarded reads that follow.
            postvalue = degiskenler.ReadINI("FatSetting", "PostFlag", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Fatozkod = degiskenler.ReadINI("FatSetting", "Ozkod", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            FatyetKod = degiskenler.ReadINI("FatSetting", "Yetkod", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Fatdokizno = degiskenler.ReadINI("FatSetting", "DokizNo", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            ' Each later setting has its own Try, so one failed read falls back to its default
            ' without skipping the remaining settings.
            Try
                fattakip = degiskenler.ReadINI("FatSetting", "Fattakip", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Catch ex As Exception
                fattakip = "0"
            End Try
            Try
                lgvarsec = degiskenler.ReadINI("FatSetting", "LgVarSecflag", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Catch ex As Exception
                lgvarsec = "0"
            End Try
            Try
                ' Only the text before the first comma is used and converted with CInt: "3,Main"
                ' stores 3. Empty or non-numeric text makes CInt throw, and the catch leaves
                ' Fatisyeri as "".
                Fatisyeri = CInt(Split(degiskenler.ReadINI("FatSetting", "Isyeri", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting"), ",")(0))
            Catch ex As Exception
                Fatisyeri = ""
            End Try

            Try
                ' Same rule as Isyeri: "7,Depot" stores 7, and anything CInt cannot convert leaves
                ' Fatambar as "".
                Fatambar = CInt(Split(degiskenler.ReadINI("FatSetting", "Ambar", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting"), ",")(0))
            Catch ex As Exception
                Fatambar = ""
            End Try

            Try
                isyeriflag = degiskenler.ReadINI("FatSetting", "Isyrflag", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Catch ex As Exception
                isyeriflag = "0"
            End Try

            Try
                ambarflag = degiskenler.ReadINI("FatSetting", "Ambflag", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Catch ex As Exception
                ambarflag = "0"
            End Try

            Try
                ticislmflag = degiskenler.ReadINI("FatSetting", "Tcrislmflag", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Catch ex As Exception
                ' The fallback for this flag and the next two is the number 0 rather than the
                ' string "0" used for the earlier flags.
                ticislmflag = 0
            End Try

            Try
                odmplnflag = degiskenler.ReadINI("FatSetting", "OdmPlnflag", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Catch ex As Exception
                odmplnflag = 0
            End Try
            Try
                satelflag = degiskenler.ReadINI("FatSetting", "Satelflag", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
            Catch ex As Exception
                satelflag = 0
            End Try

            ' Only keys 1 to 10, 12 to 14, 21 and 26 are loaded, each into the faturaturliste
            ' index of the same number; indexes 11, 15 to 20 and 22 to 25 keep their previous
            ' contents. One Try covers all fifteen reads, so a failure at any key skips the keys
            ' after it, leaves the earlier ones assigned, and shows the message box.
            Try
                faturaturliste(1) = degiskenler.ReadINI("FatTur", "1", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(2) = degiskenler.ReadINI("FatTur", "2", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(3) = degiskenler.ReadINI("FatTur", "3", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(4) = degiskenler.ReadINI("FatTur", "4", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(5) = degiskenler.ReadINI("FatTur", "5", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(6) = degiskenler.ReadINI("FatTur", "6", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(7) = degiskenler.ReadINI("FatTur", "7", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(8) = degiskenler.ReadINI("FatTur", "8", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(9) = degiskenler.ReadINI("FatTur", "9", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(10) = degiskenler.ReadINI("FatTur", "10", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(12) = degiskenler.ReadINI("FatTur", "12", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(13) = degiskenler.ReadINI("FatTur", "13", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(14) = degiskenler.ReadINI("FatTur", "14", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(21) = degiskenler.ReadINI("FatTur", "21", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")
                faturaturliste(26) = degiskenler.ReadINI("FatTur", "26", System.Windows.Forms.Application.StartupPath & "\" & sqlservermodul.Rstfirma & "JalviRoFatSetting")

            Catch
                DevExpress.XtraEditors.XtraMessageBox.Show("Fatura Türleri Yüklenemedi.Seçeneklerden Fatura Tür Ayar Bilgilerini Giriniz", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' The toolbar button only delegates, so hataformuAc can also be called from elsewhere.
    ''' </summary>
    Private Sub BarLargeButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuAc()
    End Sub
    Public Sub hataformuAc()
        ' An empty faturaxmlyolu stops here with a warning before any error list is read.
        If faturaxmlyolu = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Each entry must hold at least two "<1>" separators, because element (2) is taken.
            ' "A<1>B<1>C" adds "C", while an entry with fewer parts throws
            ' IndexOutOfRangeException, which nothing here catches. The lists are read in a fixed
            ' order: FATKON first, then CARI through AMBAR.
            Dim hataliste As String = ""
            For i As Integer = 0 To degiskenler.jalviroFATKONHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroFATKONHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroCARIHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroCARIHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroODMPLANHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroODMPLANHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroTICISLGRPHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroTICISLGRPHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroSATELHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroSATELHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroMLZHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroMLZHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroSATIRAMBARHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroSATIRAMBARHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroBIRIMSETHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroBIRIMSETHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroBIRIMHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroBIRIMHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroISYERIHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroISYERIHATALIST(i), "<1>")(2)
            Next
            For i As Integer = 0 To degiskenler.jalviroAMBARHATALIST.Count - 1
                hataliste = hataliste + Split(degiskenler.jalviroAMBARHATALIST(i), "<1>")(2)
            Next
            ' Only the joined text is tested, so lists whose entries all have an empty third part
            ' count as having no errors.
            If hataliste = "" Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
            Else
                ' A blank selection id is passed here, while BarButtonItem1 passes the focused
                ' row's ID; the same form is opened in both cases.
                degiskenler.jalvirofatselectid = ""
                ' ShowDialog is modal, so Dispose runs only after the user closes the form.
                jalvirofaturahalariform.ShowDialog()
                jalvirofaturahalariform.Dispose()
            End If
        End If
    End Sub
    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' Checking RowCount first keeps GetRowCellValue from running on an empty grid.
        If GridView1.RowCount = 0 Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Reads the "ID" column of the focused row and stores it in the shared field before
            ' the dialog opens.
            degiskenler.jalvirofatselectid = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID")
            jalvirofaturahalariform.ShowDialog()
            jalvirofaturahalariform.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Error category passed to Hatakaydet. Each value chooses one list in degiskenler, and
    ''' FATURAVARHATA maps to the existing-invoice list jalviroFATKONHATALIST.
    ''' </summary>
    Public Enum Hatayeri
        ''' <summary>
        ''' Numbering starts at 1, so a default Hatayeri value of 0 matches no branch in Hatakaydet
        ''' and records nothing. A new value also needs its own If block and list there.
        ''' </summary>
        CARIHATA = 1
        ODMPLANHATA = 2
        TICISLGRPHATA = 3
        SATELHATA = 4
        MLZHATA = 5
        BIRIMSETHATA = 6
        BIRIMHATA = 7
        ISYERIHATA = 8
        AMBARHATA = 9
        SATIRAMBARHATA = 10
        FATURAVARHATA = 11
    End Enum
    ''' <summary>
    ''' With Temizle True, all eleven lists are cleared and the method returns without recording
    ''' hata, so clearing and recording take separate calls. Otherwise hata goes into the one list
    ''' picked by Hatayerleri.
    ''' </summary>
    Public Sub Hatakaydet(Temizle As Boolean, Hatayerleri As Hatayeri, hata As String)
        Try
            ' Clearing ignores Hatayerleri and hata entirely.
            If Temizle = True Then
                degiskenler.jalviroFATKONHATALIST.Clear()
                degiskenler.jalviroCARIHATALIST.Clear()
                degiskenler.jalviroODMPLANHATALIST.Clear()
                degiskenler.jalviroTICISLGRPHATALIST.Clear()
                degiskenler.jalviroSATELHATALIST.Clear()
                degiskenler.jalviroMLZHATALIST.Clear()
                degiskenler.jalviroBIRIMSETHATALIST.Clear()
                degiskenler.jalviroBIRIMHATALIST.Clear()
                degiskenler.jalviroISYERIHATALIST.Clear()
                degiskenler.jalviroAMBARHATALIST.Clear()
                degiskenler.jalviroSATIRAMBARHATALIST.Clear()
                Exit Sub
            End If
            ' The blocks are separate Ifs rather than ElseIf, but the enum values are distinct, so
            ' at most one block matches a call.
            If Hatayerleri = Hatayeri.CARIHATA Then
                ' Contains compares whole strings, so recording the same text twice keeps one
                ' entry. Text that differs only in case or spacing is stored again.
                If degiskenler.jalviroCARIHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroCARIHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.ODMPLANHATA Then
                If degiskenler.jalviroODMPLANHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroODMPLANHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.TICISLGRPHATA Then
                If degiskenler.jalviroTICISLGRPHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroTICISLGRPHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.SATELHATA Then
                If degiskenler.jalviroSATELHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroSATELHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.MLZHATA Then
                If degiskenler.jalviroMLZHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroMLZHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.BIRIMSETHATA Then
                If degiskenler.jalviroBIRIMSETHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroBIRIMSETHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.BIRIMHATA Then
                If degiskenler.jalviroBIRIMHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroBIRIMHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.ISYERIHATA Then
                If degiskenler.jalviroISYERIHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroISYERIHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.AMBARHATA Then
                If degiskenler.jalviroAMBARHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroAMBARHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.SATIRAMBARHATA Then
                If degiskenler.jalviroSATIRAMBARHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroSATIRAMBARHATALIST.Add(hata)
                End If
            End If

            ' FATURAVARHATA is tested last, but its entries are read first by hataformuAc.
            If Hatayerleri = Hatayeri.FATURAVARHATA Then
                If degiskenler.jalviroFATKONHATALIST.Contains(hata) = False Then
                    degiskenler.jalviroFATKONHATALIST.Add(hata)
                End If
            End If
        Catch
            ' Any exception from the list operations is reported by its Err.Description and not
            ' rethrown, so the caller cannot tell the entry was not stored.
            DevExpress.XtraEditors.XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Each check-state change in the grid's check column reruns aktarilankontrol, whatever the new
    ''' state is.
    ''' </summary>
    Private Sub RepositoryItemCheckEdit2_CheckStateChanged(sender As Object, e As EventArgs) Handles RepositoryItemCheckEdit2.CheckStateChanged
        aktarilankontrol()
    End Sub
End Class
