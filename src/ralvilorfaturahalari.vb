' Partial form class that loads invoice-transfer settings from a per-company INI-style file,
' records validation errors in eleven shared lists, and opens the error dialog
' ralvilorfaturahalariform. Hatakaydet is the single writer for those lists: one call with Temizle
' True empties them all, and later calls add de-duplicated messages by category. hataformuAc reads
' the same lists and opens the dialog only when at least one entry has a non-empty third "<1>"
' field. Before the dialog opens, ralvilorfatselectid is set: empty when opened from hataformuAc,
' or the focused grid row's ID when opened from BarButtonItem1.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Partial Public Class ralvilorfatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Loads transfer settings from the per-company settings file, named Rstfirma &amp;
    ''' "RALVILORFatSetting" in the startup folder. If the file is absent, only the six fields reset
    ''' below are defaulted; the flag fields and type list keep whatever they held before.
    ''' </summary>
    Public Sub faturaayaroku()
        postvalue = "246"
        Fatozkod = ""
        FatyetKod = ""
        Fatisyeri = ""
        Fatambar = ""
        Fatdokizno = ""
        ' The path is the startup folder plus the company prefix and a fixed name with no
        ' extension, and every ReadINI call below rebuilds this same path.
        If System.IO.File.Exists(Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting") Then
            ' PostFlag, Ozkod, Yetkod and DokizNo are read outside any Try, so an exception from
            ' ReadINI on these keys reaches the caller of faturaayaroku.
            postvalue = ReadINI("FatSetting", "PostFlag", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Fatozkod = ReadINI("FatSetting", "Ozkod", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            FatyetKod = ReadINI("FatSetting", "Yetkod", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            ' An exception while reading an optional flag key sets that flag to "0" instead of
            ' aborting the load.
            Try
                fattakip = ReadINI("FatSetting", "Fattakip", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                fattakip = "0"
            End Try
            Try
                lgvarsec = ReadINI("FatSetting", "LgVarSecflag", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                lgvarsec = "0"
            End Try
            Try
                ' Only the text before the first comma is kept, and it is converted to Integer;
                ' for example "3,Merkez" gives 3, stored back as the text "3". An empty or
                ' non-numeric first part makes the conversion throw, and the Catch leaves
                ' Fatisyeri empty.
                Dim Aktarma_Flag As Integer = Split(ReadINI("FatSetting", "Isyeri", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting"), ",")(0)
                Fatisyeri = Aktarma_Flag
            Catch
                Fatisyeri = ""
            End Try
            Try
                ' Same comma-split and Integer conversion as Isyeri; a stored "7,Depo" yields
                ' Fatambar "7".
                Dim Aktarma_Flag As Integer = Split(ReadINI("FatSetting", "Ambar", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting"), ",")(0)
                Fatambar = Aktarma_Flag
            Catch
                Fatambar = ""
            End Try

            Fatdokizno = ReadINI("FatSetting", "DokizNo", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Try
                isyeriflag = ReadINI("FatSetting", "Isyrflag", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                isyeriflag = "0"
            End Try
            Try
                ambarflag = ReadINI("FatSetting", "Ambflag", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                ambarflag = "0"
            End Try
            Try
                ticislmflag = ReadINI("FatSetting", "Tcrislmflag", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                ticislmflag = 0
            End Try
            Try
                odmplnflag = ReadINI("FatSetting", "OdmPlnflag", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                odmplnflag = 0
            End Try
            Try
                satelflag = ReadINI("FatSetting", "Satelflag", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                satelflag = 0
            End Try
            ' Only slots 1–10, 12–14, 21 and 26 are read; the other indexes keep their earlier
            ' values. All reads share one Try, so if one throws, the slots after it are left
            ' unchanged and the user is told to enter the invoice type settings from the options.
            Try
                faturaturliste(1) = ReadINI("FatTur", "1", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(2) = ReadINI("FatTur", "2", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(3) = ReadINI("FatTur", "3", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(4) = ReadINI("FatTur", "4", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(5) = ReadINI("FatTur", "5", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(6) = ReadINI("FatTur", "6", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(7) = ReadINI("FatTur", "7", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(8) = ReadINI("FatTur", "8", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(9) = ReadINI("FatTur", "9", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(10) = ReadINI("FatTur", "10", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(12) = ReadINI("FatTur", "12", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(13) = ReadINI("FatTur", "13", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(14) = ReadINI("FatTur", "14", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(21) = ReadINI("FatTur", "21", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
                faturaturliste(26) = ReadINI("FatTur", "26", Application.StartupPath & "\" & Rstfirma & "RALVILORFatSetting")
            Catch
                XtraMessageBox.Show("Fatura Türleri Yüklenemedi.Seçeneklerden Fatura Tür Ayar Bilgilerini Giriniz", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

    ''' <summary>
    ''' The toolbar button only delegates, so the same check also runs when other code calls
    ''' hataformuAc directly.
    ''' </summary>
    Private Sub BarLargeButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarLargeButtonItem1.ItemClick
        hataformuAc()
    End Sub

    ''' <summary>
    ''' Requires an invoice XML path first. It then joins the third "&lt;1&gt;"-separated field of
    ''' every entry in the eleven lists. The dialog opens only when that joined text is non-empty.
    ''' </summary>
    Public Sub hataformuAc()
        If faturaxmlyolu = "" Then
            XtraMessageBox.Show("Fatura Xml Dosyası Okutulmadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim kontorl As String = ""
        For u As Integer = 0 To ralvilorFATKONHATALIST.Count - 1
            ' Each entry must contain at least two "<1>" separators, or indexing (2) throws
            ' IndexOutOfRangeException, which is not caught here. "A<1>B<1>C" adds "C", while
            ' "A<1>B<1>" adds nothing, so entries with an empty third field do not count as
            ' errors.
            kontorl &= Split(ralvilorFATKONHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorCARIHATALIST.Count - 1
            kontorl &= Split(ralvilorCARIHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorODMPLANHATALIST.Count - 1
            kontorl &= Split(ralvilorODMPLANHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorTICISLGRPHATALIST.Count - 1
            kontorl &= Split(ralvilorTICISLGRPHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorSATELHATALIST.Count - 1
            kontorl &= Split(ralvilorSATELHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorMLZHATALIST.Count - 1
            kontorl &= Split(ralvilorMLZHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorSATIRAMBARHATALIST.Count - 1
            kontorl &= Split(ralvilorSATIRAMBARHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorBIRIMSETHATALIST.Count - 1
            kontorl &= Split(ralvilorBIRIMSETHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorBIRIMHATALIST.Count - 1
            kontorl &= Split(ralvilorBIRIMHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorISYERIHATALIST.Count - 1
            kontorl &= Split(ralvilorISYERIHATALIST(u), "<1>")(2)
        Next
        For u As Integer = 0 To ralvilorAMBARHATALIST.Count - 1
            kontorl &= Split(ralvilorAMBARHATALIST(u), "<1>")(2)
        Next
        ' Empty lists and lists whose entries all have empty third fields both end here with the
        ' "no error found" message.
        If kontorl = "" Then
            XtraMessageBox.Show("Hata Bulunamadı", "Tamam", MessageBoxButtons.OK, MessageBoxIcon.None)
            Exit Sub
        End If
        ' An empty id separates this whole-list opening from the row-specific opening in
        ' BarButtonItem1, which sets the id to the focused row's ID.
        ralvilorfatselectid = ""
        ralvilorfaturahalariform.ShowDialog()
        ' ShowDialog is modal, so Dispose runs only after the user closes the dialog.
        ralvilorfaturahalariform.Dispose()
    End Sub

#Region "Genel fonksiyonlar"
    Private Sub BarButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' The guard stops GetRowCellValue from being called when the grid has no row to focus.
        If GridView1.RowCount = 0 Then
            XtraMessageBox.Show("Listede Kayıt Bulunamadı...", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The value comes from the "ID" column of the focused row and is stored before the dialog
        ' opens.
        ralvilorfatselectid = GridView1.GetRowCellValue(GridView1.FocusedRowHandle, "ID")
        ralvilorfaturahalariform.ShowDialog()
        ralvilorfaturahalariform.Dispose()
    End Sub
    ''' <summary>
    ''' Each value picks one list in Hatakaydet. FATURAVARHATA (11) writes to
    ''' ralvilorFATKONHATALIST, which hataformuAc reads first.
    ''' </summary>
    Public Enum Hatayeri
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
    ''' With Temizle True, all eleven lists are cleared and the other two arguments are ignored.
    ''' Otherwise hata is added to the one list chosen by Hatayerleri, and a value outside 1–11 adds
    ''' nothing. Any exception is shown in a message box and is not rethrown.
    ''' </summary>
    Public Sub Hatakaydet(ByVal Temizle As Boolean, ByVal Hatayerleri As Hatayeri, ByVal hata As String)
        Try
            ' Clearing returns at once, so a call cannot both reset the lists and record an error.
            If Temizle = True Then
                ralvilorFATKONHATALIST.Clear()
                ralvilorCARIHATALIST.Clear()
                ralvilorODMPLANHATALIST.Clear()
                ralvilorTICISLGRPHATALIST.Clear()
                ralvilorSATELHATALIST.Clear()
                ralvilorMLZHATALIST.Clear()
                ralvilorSATIRAMBARHATALIST.Clear()
                ralvilorBIRIMSETHATALIST.Clear()
                ralvilorBIRIMHATALIST.Clear()
                ralvilorISYERIHATALIST.Clear()
                ralvilorAMBARHATALIST.Clear()
                Exit Sub
            End If
            If Hatayerleri = Hatayeri.CARIHATA Then
                ' Contains uses exact string equality, so the same message reported for two
                ' invoice lines is stored once, while messages that differ only in case or spacing
                ' are both kept.
                If ralvilorCARIHATALIST.Contains(hata) = False Then
                    ralvilorCARIHATALIST.Add(hata)
                End If
            End If

            If Hatayerleri = Hatayeri.ODMPLANHATA Then
                If ralvilorODMPLANHATALIST.Contains(hata) = False Then
                    ralvilorODMPLANHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.TICISLGRPHATA Then
                If ralvilorTICISLGRPHATALIST.Contains(hata) = False Then
                    ralvilorTICISLGRPHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.SATELHATA Then
                If ralvilorSATELHATALIST.Contains(hata) = False Then
                    ralvilorSATELHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.MLZHATA Then
                If ralvilorMLZHATALIST.Contains(hata) = False Then
                    ralvilorMLZHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.BIRIMSETHATA Then
                If ralvilorBIRIMSETHATALIST.Contains(hata) = False Then
                    ralvilorBIRIMSETHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.BIRIMHATA Then
                If ralvilorBIRIMHATALIST.Contains(hata) = False Then
                    ralvilorBIRIMHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.ISYERIHATA Then
                If ralvilorISYERIHATALIST.Contains(hata) = False Then
                    ralvilorISYERIHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.AMBARHATA Then
                If ralvilorAMBARHATALIST.Contains(hata) = False Then
                    ralvilorAMBARHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.SATIRAMBARHATA Then
                If ralvilorSATIRAMBARHATALIST.Contains(hata) = False Then
                    ralvilorSATIRAMBARHATALIST.Add(hata)
                End If
            End If
            If Hatayerleri = Hatayeri.FATURAVARHATA Then
                If ralvilorFATKONHATALIST.Contains(hata) = False Then
                    ralvilorFATKONHATALIST.Add(hata)
                End If
            End If

        Catch
            ' Err.Description holds the message of the exception caught by this Try, so the user
            ' sees it instead of the call failing.
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Every check-state change in this grid check editor runs aktarilankontrol straight away.
    ''' </summary>
    Private Sub RepositoryItemCheckEdit2_CheckStateChanged(sender As Object, e As EventArgs) Handles RepositoryItemCheckEdit2.CheckStateChanged
        aktarilankontrol()
    End Sub


End Class
