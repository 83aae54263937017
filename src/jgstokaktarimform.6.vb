' Collects stock-transfer error messages into three shared lists, one per error kind, so they can
' be shown together later. A call with Temizle set empties all three lists before a new transfer
' run.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports SOLRETOR.LOGOEslestirme
Imports System.Data.OleDb
Imports SOLRETOR.SQ
Imports SOLRETOR.degiskenler
Partial Public Class jgstokaktarimform
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub Hatakaydet(ByVal Temizle As Boolean, ByVal Hatayerleri As StokHatayeri, ByVal hata As String)
        Try
            ' With Temizle true the other two arguments are ignored and all three lists are
            ' cleared.
            If Temizle = True Then
                STOKMLZHATALIST.Clear()
                STOKBIRIMSETHATALIST.Clear()
                STOKBIRIMHATALIST.Clear()
            Else
                ' Only the list that matches Hatayerleri receives the message. A message already
                ' in that list is not added again, so repeated failures on the same item appear
                ' once.
                If Hatayerleri = StokHatayeri.STOKMLZHATA Then If Not STOKMLZHATALIST.Contains(hata) Then STOKMLZHATALIST.Add(hata)
                If Hatayerleri = StokHatayeri.STOKBIRIMSETHATA Then If Not STOKBIRIMSETHATALIST.Contains(hata) Then STOKBIRIMSETHATALIST.Add(hata)
                If Hatayerleri = StokHatayeri.STOKBIRIMHATA Then If Not STOKBIRIMHATALIST.Contains(hata) Then STOKBIRIMHATALIST.Add(hata)
            End If
        Catch ex As Exception
            XtraMessageBox.Show(Err.Description, "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Enum StokHatayeri
        STOKMLZHATA = 1
        STOKBIRIMSETHATA = 2
        STOKBIRIMHATA = 3
    End Enum
End Class
