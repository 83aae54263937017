' Collects validation error messages into one string list per category of the Hatayeri enum, and
' can empty all of them at once. Callers pass Temizle True to reset every list, then call with
' Temizle False, a category and a message to record it. Messages already in the target list are
' skipped. Changing a grid check editor's state reruns aktarilankontrol.
Imports DevExpress.XtraEditors
Partial Public Class digitalfatura
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' When Temizle is True, the category and message are ignored and the method returns right
    ''' after clearing. Otherwise at most one If matches, because the enum values are distinct. A
    ''' category value outside 1 to 11 adds nothing.
    ''' </summary>
    Public Sub Hatakaydet(ByVal Temizle As Boolean, ByVal Hatayerleri As Hatayeri, ByVal hata As String)
        Try
            If Temizle = True Then
                jalviroFATKONHATALIST.Clear()
                jalviroCARIHATALIST.Clear()
                jalviroODMPLANHATALIST.Clear()
                jalviroTICISLGRPHATALIST.Clear()
                jalviroSATELHATALIST.Clear()
                jalviroMLZHATALIST.Clear()
                jalviroBIRIMSETHATALIST.Clear()
                jalviroBIRIMHATALIST.Clear()
                jalviroISYERIHATALIST.Clear()
                jalviroAMBARHATALIST.Clear()
                jalviroSATIRAMBARHATALIST.Clear()
                Exit Sub
            End If
            If Hatayerleri = Hatayeri.CARIHATA Then
                ' Contains is an exact, case-sensitive string check, so adding "X" twice keeps one
                ' entry, while "X" and "x" are kept as two entries.
                If Not jalviroCARIHATALIST.Contains(hata) Then jalviroCARIHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.ODMPLANHATA Then
                If Not jalviroODMPLANHATALIST.Contains(hata) Then jalviroODMPLANHATALIST.Add(hata)
            End If

            If Hatayerleri = Hatayeri.TICISLGRPHATA Then
                If Not jalviroTICISLGRPHATALIST.Contains(hata) Then jalviroTICISLGRPHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.SATELHATA Then
                If Not jalviroSATELHATALIST.Contains(hata) Then jalviroSATELHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.MLZHATA Then
                If Not jalviroMLZHATALIST.Contains(hata) Then jalviroMLZHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.BIRIMSETHATA Then
                If Not jalviroBIRIMSETHATALIST.Contains(hata) Then jalviroBIRIMSETHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.BIRIMHATA Then
                If Not jalviroBIRIMHATALIST.Contains(hata) Then jalviroBIRIMHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.ISYERIHATA Then
                If Not jalviroISYERIHATALIST.Contains(hata) Then jalviroISYERIHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.AMBARHATA Then
                If Not jalviroAMBARHATALIST.Contains(hata) Then jalviroAMBARHATALIST.Add(hata)
            End If
            If Hatayerleri = Hatayeri.SATIRAMBARHATA Then
                If Not jalviroSATIRAMBARHATALIST.Contains(hata) Then jalviroSATIRAMBARHATALIST.Add(hata)
            End If
            ' FATURAVARHATA messages go to jalviroFATKONHATALIST, the list that the clear step
            ' above empties first.
            If Hatayerleri = Hatayeri.FATURAVARHATA Then
                If Not jalviroFATKONHATALIST.Contains(hata) Then jalviroFATKONHATALIST.Add(hata)
            End If
        Catch
            ' Any exception raised while clearing or adding is shown in an error box built from
            ' Err.Description and is not rethrown, so the caller carries on after the message.
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub RepositoryItemCheckEdit2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemCheckEdit2.CheckStateChanged
        ' Runs aktarilankontrol on every check-state change, so toggling a cell triggers it
        ' immediately rather than on a later save.
        aktarilankontrol()
    End Sub

    Private Sub listekaydetmenu_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles listekaydetmenu.ItemClick

    End Sub

    ''' <summary>
    ''' The shown code only compares these values for equality and never reads the numbers
    ''' themselves.
    ''' </summary>
    Public Enum Hatayeri As Integer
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
End Class
