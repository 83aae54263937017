' Collects import-check error messages into per-category lists held in the shared degiskenler
' module, and wires a grid checkbox to re-run aktarilankontrol. Hatakaydet has two modes: with
' Temizle set, it empties every category list; otherwise it appends one message to the list chosen
' by the Hatayeri value. Because the lists live in degiskenler rather than on this form, whatever
' clearing and adding happens here is seen by any other code that reads those lists.
Imports SOLRETOR.LOGOEslestirme
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.Utils
Imports DevExpress.XtraPrintingLinks
Imports System.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.MultiSelection
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Partial Public Class jgfaturaaktarimform
    Inherits XtraForm

#Region "HAta kaydet"
    ''' <summary>
    ''' Each member selects one target list in Hatakaydet, numbered from 1, so a default Hatayeri of
    ''' 0 or any unlisted number matches no branch and records nothing.
    ''' </summary>
    Enum Hatayeri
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
    ''' When Temizle is True, Hatayerleri and hata are ignored. Duplicate messages are skipped, so
    ''' calling this twice with MLZHATA and the same text leaves MLZHATALIST holding that text once.
    ''' </summary>
    Public Sub Hatakaydet(Temizle As Boolean, Hatayerleri As Hatayeri, hata As String)
        Try
            ' The clear path empties all eleven lists, one per enum member, including
            ' FATKONHATALIST, which is reached through FATURAVARHATA.
            If Temizle = True Then
                'RENKLER TEMİZLENECEK
                degiskenler.FATKONHATALIST.Clear()
                degiskenler.CARIHATALIST.Clear()
                degiskenler.ODMPLANHATALIST.Clear()
                degiskenler.TICISLGRPHATALIST.Clear()
                degiskenler.SATELHATALIST.Clear()
                degiskenler.MLZHATALIST.Clear()
                degiskenler.BIRIMSETHATALIST.Clear()
                degiskenler.BIRIMHATALIST.Clear()
                degiskenler.ISYERIHATALIST.Clear()
                degiskenler.AMBARHATALIST.Clear()
                degiskenler.SATIRAMBARHATALIST.Clear()
            Else
                ' The checks are independent If blocks rather than ElseIf, but since enum values
                ' differ, at most one block runs per call.
                If Hatayerleri = Hatayeri.CARIHATA Then
                    If degiskenler.CARIHATALIST.Contains(hata) = False Then degiskenler.CARIHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.ODMPLANHATA Then
                    If degiskenler.ODMPLANHATALIST.Contains(hata) = False Then degiskenler.ODMPLANHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.TICISLGRPHATA Then
                    If degiskenler.TICISLGRPHATALIST.Contains(hata) = False Then degiskenler.TICISLGRPHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.SATELHATA Then
                    If degiskenler.SATELHATALIST.Contains(hata) = False Then degiskenler.SATELHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.MLZHATA Then
                    If degiskenler.MLZHATALIST.Contains(hata) = False Then degiskenler.MLZHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.BIRIMSETHATA Then
                    If degiskenler.BIRIMSETHATALIST.Contains(hata) = False Then degiskenler.BIRIMSETHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.BIRIMHATA Then
                    If degiskenler.BIRIMHATALIST.Contains(hata) = False Then degiskenler.BIRIMHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.ISYERIHATA Then
                    If degiskenler.ISYERIHATALIST.Contains(hata) = False Then degiskenler.ISYERIHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.AMBARHATA Then
                    If degiskenler.AMBARHATALIST.Contains(hata) = False Then degiskenler.AMBARHATALIST.Add(hata)
                End If
                If Hatayerleri = Hatayeri.SATIRAMBARHATA Then
                    If degiskenler.SATIRAMBARHATALIST.Contains(hata) = False Then degiskenler.SATIRAMBARHATALIST.Add(hata)
                End If
                ' FATURAVARHATA writes to FATKONHATALIST, the only member whose list name does not
                ' repeat its own.
                If Hatayerleri = Hatayeri.FATURAVARHATA Then
                    If degiskenler.FATKONHATALIST.Contains(hata) = False Then degiskenler.FATKONHATALIST.Add(hata)
                End If
            End If
        Catch
            ' Any exception is shown to the user instead of being rethrown, so callers continue as
            ' if the call succeeded.
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Every check-state change in this repository editor re-runs aktarilankontrol straight away.
    ''' </summary>
    Private Sub RepositoryItemCheckEdit2_CheckStateChanged(sender As Object, e As EventArgs) Handles RepositoryItemCheckEdit2.CheckStateChanged
        aktarilankontrol()
    End Sub

End Class
