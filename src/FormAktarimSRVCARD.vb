' Shows the incoming service cards that are not yet in the database, lets the user tick rows, and
' writes them to SQL together with purchase or sales account links. The grid is bound to a
' DataTable built from the filtered list. Edits reach the card objects in _list only through
' GridView1_CellValueChanged, which copies each changed cell back. Export inserts the cards, then
' builds account-link records from the same manager list. It then drops the ticked cards from
' _list and rebuilds the grid.
Imports SOLRETOR
Imports SOLRETOR.Core
Imports SOLRETOR.Forms
Imports SOLRETOR.LOGO.Models
Imports SOLRETOR.LOGO.Managers
Imports DevExpress.XtraEditors
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars

Public Class FormAktarimSRVCARD
    ''' <summary>
    ''' Working set of cards passed in by the caller; it shrinks after each export, and grid edits
    ''' are written into its objects.
    ''' </summary>
    Dim _list As IList(Of XXX_SRVCARD)

    Public Sub New(ByVal list As IList(Of XXX_SRVCARD))
        InitializeComponent()
        _list = list
        Listele()
    End Sub

    ''' <summary>
    ''' Rereads the table on every call, so cards written by an export disappear from the grid on
    ''' the next rebuild.
    ''' </summary>
    Private Sub Listele()
        Dim manager As New XXX_SRVCARDManager(Sql)
        manager.Read()

        Dim gelenler As New List(Of XXX_SRVCARD)
        For Each x In _list
            ' A card is hidden only when both CODE and CARDTYPE match a stored card; for example,
            ' an Alim_Hizmeti card with CODE A stays listed if A exists only as a Satis_Hizmeti
            ' card.
            If Not manager.List.Any(Function(y)
                                        Return y.CODE = x.CODE And y.CARDTYPE = x.CARDTYPE
                                    End Function) Then
                gelenler.Add(x)
            End If
        Next

        GridControl1.DataSource = Converter.List2DataTable(gelenler)
    End Sub

    Private Sub btnSqleAktar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSqleAktar.ItemClick
        ' Committing the open editor and the current row raises CellValueChanged for a pending
        ' tick, so the Selected check below sees the latest checkbox state.
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()

        If _list.AsEnumerable.Count(Function(x) x.Selected) = 0 Then
            XtraMessageBox.Show("Seçim yapmalısınız..", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Or evaluates both sides; if either setting is blank the user must confirm, and any
        ' answer but Yes aborts before anything is written.
        If String.IsNullOrWhiteSpace(VELRENIAAyarlar.HizmetAlimlarHesabi) Or
            String.IsNullOrWhiteSpace(VELRENIAAyarlar.HizmetSatislarHesabi) Then
            Dim cevap = XtraMessageBox.Show("Muhasebe kodları ayarlanmamış durumdadır." & Environment.NewLine & "Muhasebe kodsuz kaydetmek istiyor musunuz?", "Dikkat", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Not cevap = DialogResult.Yes Then
                Exit Sub
            End If
        End If

        Dim manager As New XXX_SRVCARDManager(Sql)
        ' Every card in _list is added, ticked or not; the Selected filter is applied later,
        ' inside MuhasebeKodlariniEkle.
        _list.ToList.ForEach(Sub(x)
                                 manager.List.Add(x)
                             End Sub)

        manager.InsertToDatabase()

        ' Passes the manager's own list, so each link takes its CARDREF from the LOGICALREF held
        ' by those same card objects.
        MuhasebeKodlariniEkle(manager.List)

        ' Ticked cards leave the working set before the grid is rebuilt.
        _list = _list.Where(Function(x) Not x.Selected).ToList

        Listele()
    End Sub

    ''' <summary>
    ''' Builds one link record per ticked card of the matching type, pointing it at the configured
    ''' account's LOGICALREF. A type is skipped when its configured code is not among the accounts
    ''' read.
    ''' </summary>
    Private Sub MuhasebeKodlariniEkle(ByVal hizmetKartlari As List(Of XXX_SRVCARD))
        Dim alimHesapKodu = VELRENIAAyarlar.HizmetAlimlarHesabi
        Dim satisHesapKodu = VELRENIAAyarlar.HizmetSatislarHesabi
        Dim hesapManager As XXX_EMUHACCManager

        hesapManager = New XXX_EMUHACCManager(Sql)
        hesapManager.Read()

        Dim crdAcrefManager As New XXX_CRDACREFManager(Sql)

        'alım
        If hesapManager.List.Any(Function(y) y.CODE = alimHesapKodu) Then
            ' Alim_Hizmeti cards get TRCODE 3 here and Satis_Hizmeti cards get TRCODE 4 below;
            ' otherwise both blocks set the same fields.
            hizmetKartlari.Where(Function(x) x.Selected And x.CARDTYPE = SRVCARDType.Alim_Hizmeti).Select(Function(x)
                                                                                                              Dim model As New XXX_CRDACREF
                                                                                                              model.Selected = True
                                                                                                              model.TRCODE = 3
                                                                                                              model.TYP = 1
                                                                                                              model.RECSTATUS = 0
                                                                                                              model.CARDREF = x.LOGICALREF
                                                                                                              ' FirstOrDefault finds the account here because the
                                                                                                              ' Any check above already matched the same code.
                                                                                                              model.ACCOUNTREF = hesapManager.List.FirstOrDefault(Function(y) y.CODE = alimHesapKodu).LOGICALREF

                                                                                                              Return model
                                                                                                          End Function).ToList.ForEach(Sub(x)
                                                                                                                                           crdAcrefManager.List.Add(x)
                                                                                                                                       End Sub)
        End If

        'satış
        If hesapManager.List.Any(Function(y) y.CODE = satisHesapKodu) Then
            hizmetKartlari.Where(Function(x) x.Selected And x.CARDTYPE = SRVCARDType.Satis_Hizmeti).Select(Function(x)
                                                                                                               Dim model As New XXX_CRDACREF
                                                                                                               model.Selected = True
                                                                                                               model.TRCODE = 4
                                                                                                               model.TYP = 1
                                                                                                               model.RECSTATUS = 0
                                                                                                               model.CARDREF = x.LOGICALREF
                                                                                                               model.ACCOUNTREF = hesapManager.List.FirstOrDefault(Function(y) y.CODE = satisHesapKodu).LOGICALREF

                                                                                                               Return model
                                                                                                           End Function).ToList.ForEach(Sub(x)
                                                                                                                                            crdAcrefManager.List.Add(x)
                                                                                                                                        End Sub)
        End If

        ' Called even when neither block added a record.
        crdAcrefManager.InsertToDatabase()
    End Sub

    Private Sub btnYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick
        Listele()
    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles GridView1.CellValueChanged
        ' The Id column locates the card object; First throws if no card in _list has that Id.
        Dim satirId = CStr(GridView1.GetRowCellValue(e.RowHandle, "Id"))
        Dim model = _list.Where(Function(x) x.Id = satirId).First
        ' The column's FieldName must name a property of the card type and the cell value must fit
        ' that property's type, or the reflection call fails.
        model.GetType.GetProperty(e.Column.FieldName).SetValue(model, e.Value, Nothing)
    End Sub

    Private Sub GridView1_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles GridView1.RowCellClick
        If e.Button = MouseButtons.Right Then
            ' e.Location is converted to screen coordinates so the popup opens at the clicked
            ' point.
            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Location))
        End If
    End Sub

    Private Sub btnPopupTumunuIsaretle_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPopupTumunuIsaretle.ItemClick
        TumunuIsaretleKaldir(True)
    End Sub
    Private Sub btnPopupTumununIsaretiniKaldir_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnPopupTumununIsaretiniKaldir.ItemClick
        TumunuIsaretleKaldir(False)
    End Sub

    Private Sub TumunuIsaretleKaldir(ByVal value As Boolean)
        ' DataRowCount counts only rows that pass the grid's current filter, so hidden rows keep
        ' their tick. Each SetRowCellValue raises CellValueChanged, which mirrors the change into
        ' _list.
        Dim toplamSatirSayisi = GridView1.DataRowCount
        For index As Integer = 0 To toplamSatirSayisi - 1
            GridView1.SetRowCellValue(index, "Selected", value)
        Next
    End Sub

    Private Sub btnAyarlar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnAyarlar.ItemClick
        ' Modal; the export handler reads VELRENIAAyarlar afresh on each click.
        Dim form As New FormAyarlarSRVCARD()
        form.ShowDialog()
    End Sub

End Class
