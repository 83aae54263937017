' Shows the incoming item cards that are not yet in the database, lets the user tick rows, and
' writes them out with their purchase and sales account links. The grid is bound to a DataTable
' built from the filtered list, so edits reach the item objects only through the CellValueChanged
' handler, which copies each changed cell back into _list by Id. Export inserts through
' XXX_ITEMSManager, then adds the account links, then drops selected items from _list and rebuilds
' the grid.
Imports DevExpress.XtraEditors
Imports SOLRETOR.Core
Imports SOLRETOR.LOGO.Managers
Imports SOLRETOR.LOGO.Models

Public Class FormAktarimITEMS
    ''' <summary>
    ''' Holds every card still waiting for export; grid rows are a copy, and the Selected flags kept
    ''' here are what the export checks.
    ''' </summary>
    Private _list As List(Of XXX_ITEMS)
    Public Sub New(ByVal list As List(Of XXX_ITEMS))
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me._list = list

        Listele()
    End Sub

    Private Sub Listele()
        Dim manager As New XXX_ITEMSManager(Genel.Sql)
        manager.Read()

        Dim liste As New List(Of XXX_ITEMS)
        For Each item In _list
            ' Cards whose CODE is already stored are hidden: with A, B and C passed in and B in
            ' the database, the grid shows A and C.
            If manager.List.Any(Function(x) x.CODE = item.CODE) = False Then
                liste.Add(item)
            End If
        Next
        GridControl1.DataSource = Converter.List2DataTable(liste)
    End Sub

    Private Sub btnSqleAktar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSqleAktar.ItemClick
        ' Commits a cell still in edit so its change fires CellValueChanged and reaches _list
        ' before the Selected check below.
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()

        If (_list.Where(Function(x) x.Selected).Count = 0) Then
            XtraMessageBox.Show("Seçim yapmalısınız..", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If
        ' Either setting being blank triggers the prompt; answering Yes continues, and
        ' MuhasebeKodlariniEkle then builds no link for the blank one.
        If String.IsNullOrWhiteSpace(VELRENIAAyarlar.MalzemeAlimlarHesabi) = True Or _
           String.IsNullOrWhiteSpace(VELRENIAAyarlar.MalzemeSatislarHesabi) = True Then
            Dim result = XtraMessageBox.Show("Muhasebe kodları ayarlanmamış durumdadır." & Environment.NewLine & "Muhasebe kodsuz kaydetmek istiyor musunuz?", "Dikkat", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        Dim manager As New XXX_ITEMSManager(Genel.Sql)
        _list.ToList.ForEach(Sub(x) manager.List.Add(x))

        manager.InsertToDatabase()
        ' A failure while adding account links is only reported; the items stay inserted and are
        ' still removed from the list below.
        Try
            MuhasebeKodlariniEkle(manager.List)
        Catch ex As Exception
            XtraMessageBox.Show("Muhasebe kodları eklenirken bir sorun oluştu.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Keeps only unselected cards, so exported ones leave the list; Listele then also hides
        ' any whose CODE is now stored.
        _list = (From x In _list Where x.Selected = False).ToList()
        Listele()
    End Sub

    Private Sub MuhasebeKodlariniEkle(malzemeKartlari As List(Of XXX_ITEMS))
        Dim malzemeAlimlarHesabi As String = VELRENIAAyarlar.MalzemeAlimlarHesabi
        Dim malzemeSatislarHesabi As String = VELRENIAAyarlar.MalzemeSatislarHesabi

        Dim emuhaccMngr As New XXX_EMUHACCManager(Genel.Sql)
        emuhaccMngr.Read()
        ' A blank setting and a code that no account has both give Nothing, which the Where
        ' filters below test before the account is read.
        Dim alimHesap = If(String.IsNullOrWhiteSpace(malzemeAlimlarHesabi), Nothing, emuhaccMngr.List.FirstOrDefault(Function(y) y.CODE = malzemeAlimlarHesabi))
        Dim satisHesap = If(String.IsNullOrWhiteSpace(malzemeSatislarHesabi), Nothing, emuhaccMngr.List.FirstOrDefault(Function(y) y.CODE = malzemeSatislarHesabi))
        ' Each selected card gets a purchase link (TYP 1) and a sales link (TYP 3) where that
        ' account was found; with two cards selected and only the purchase account found, two TYP
        ' 1 links are built. CARDREF reads each card's LOGICALREF from the list passed in after
        ' the insert step has run.
        Dim accRefManager As New XXX_CRDACREFManager(Genel.Sql)

        'emuhacctani arasını true işaretli itemoslar için yapmalıyız!
        Dim accRefliskartlariAlis = malzemeKartlari.Where(Function(x) x.Selected AndAlso alimHesap IsNot Nothing).Select(Function(x)
                                                          Dim xr As New XXX_CRDACREF
                                                          xr.Selected = True
                                                          xr.TRCODE = 1 'alış irsaliyesi
                                                          xr.TYP = 1
                                                          xr.RECSTATUS = 1
                                                          xr.CARDREF = x.LOGICALREF
                                                          ' If no account has this code, no link of this
                                                          ' type is built.
                                                          xr.ACCOUNTREF = alimHesap.LOGICALREF
                                                          Return xr
                                                      End Function).ToList()
        accRefliskartlariAlis.ForEach(Sub(x) accRefManager.List.Add(x))

        Dim accRefliskartlariSatis = malzemeKartlari.Where(Function(x) x.Selected AndAlso satisHesap IsNot Nothing).Select(Function(x)
                                                           Dim xr As New XXX_CRDACREF
                                                           xr.Selected = True
                                                           xr.TRCODE = 1 'alış irsaliyesi
                                                           xr.TYP = 3
                                                           xr.RECSTATUS = 1
                                                           xr.CARDREF = x.LOGICALREF
                                                           xr.ACCOUNTREF = satisHesap.LOGICALREF
                                                           Return xr
                                                       End Function).ToList()
        accRefliskartlariSatis.ForEach(Sub(x) accRefManager.List.Add(x))
        ' Both link types go to the database in one insert call.
        accRefManager.InsertToDatabase()
    End Sub

    Private Sub btnYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
        Listele()
    End Sub

    Private Sub GridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        ' Finds the item by the row's Id cell; First throws if no item has that Id, and the
        ' column's FieldName must name a property of XXX_ITEMS for the set below.
        Dim Id = CStr(GridView1.GetRowCellValue(e.RowHandle, "Id"))
        Dim d = _list.Where(Function(x) x.Id = Id).First()
        d.GetType.GetProperty(e.Column.FieldName).SetValue(d, e.Value, Nothing)
    End Sub

    Private Sub GridView1_RowCellClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles GridView1.RowCellClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub btnPopupTumunuIsaretle_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPopupTumunuIsaretle.ItemClick
        TumunuIsaretleKaldir(True)
    End Sub

    Private Sub btnPopupTumununIsaretiniKaldir_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPopupTumununIsaretiniKaldir.ItemClick
        TumunuIsaretleKaldir(False)
    End Sub

    Private Sub TumunuIsaretleKaldir(value As Boolean)
        ' SetRowCellValue fires CellValueChanged, so each row's new Selected value also reaches
        ' _list; DataRowCount covers only the rows the view holds.
        For i = 0 To GridView1.DataRowCount - 1
            GridView1.SetRowCellValue(i, "Selected", value)
        Next
    End Sub

    Private Sub btnAyarlar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAyarlar.ItemClick
        ' The account settings are read again on each export, so changes made here apply to the
        ' next export without reopening this form.
        Dim frm As New FormAyarlarITEMS()
        frm.ShowDialog()
    End Sub

End Class
