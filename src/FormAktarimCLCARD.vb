' Shows incoming cards whose CODE is not already in the database, lets the user tick rows, and
' writes the ticked ones out. After the cards are written, it also writes an accounting record for
' each card and a record linking the card to its accounting record. The grid is bound to a
' DataTable copy of the items, so edits are copied back into _list one cell at a time. After each
' export, exported items are dropped from _list and the grid is rebuilt.
Imports SOLRETOR.LOGO.Managers
Imports SOLRETOR.LOGO.Models

Public Class FormAktarimCLCARD

    ''' <summary>
    ''' Holds the incoming cards, not the grid rows; Selected flags are read from here.
    ''' </summary>
    Private _list As IList(Of XXX_CLCARD)


    Public Sub New(ByVal list As IList(Of XXX_CLCARD))

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        _list = list

        Listele()

    End Sub

    ''' <summary>
    ''' Reads the stored cards fresh on each call, so a refresh also hides codes that were added
    ''' elsewhere.
    ''' </summary>
    Private Sub Listele()

        Dim xxx_List As XXX_CLCARDManager = New XXX_CLCARDManager(Genel.Sql)
        xxx_List.Read()

        Dim liste As New List(Of XXX_CLCARD)

        For Each satir In _list

            ' Matches on CODE only; any card whose code already exists is hidden, whatever its
            ' other fields.
            If Not xxx_List.List.Any(Function(x) x.CODE = satir.CODE) Then
                liste.Add(satir)
            End If

        Next

        ' Binds a DataTable copy, so grid edits do not reach the objects in _list without
        ' GridView1_CellValueChanged.
        GridControl1.DataSource = SOLRETOR.Core.Converter.List2DataTable(Of XXX_CLCARD)(liste)


    End Sub

    Private Sub btnSqleAktar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSqleAktar.ItemClick

        ' Commits a pending check-box edit first, so the Selected count below sees the latest
        ' click.
        GridView1.CloseEditor()
        GridView1.UpdateCurrentRow()


        If _list.Where(Function(x) x.Selected = True).Count = 0 Then

            DevExpress.XtraEditors.XtraMessageBox.Show("Seçim yapmalısınız..", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' An empty prefix is allowed once the user agrees, and then accounting codes equal the
        ' card codes.
        If String.IsNullOrWhiteSpace(VELRENIAAyarlar.CariKartMuhasebeKodBaslangici) Then

            Dim sonuc As DialogResult

            sonuc = DevExpress.XtraEditors.XtraMessageBox.Show("Muhasebe kodu ayarlanmamış durumdadır." + Environment.NewLine + "Muhasebe kodu olarak [Cari Kod] alanı kullanılmasını ister misiniz?", "Dikkat", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If sonuc <> DialogResult.Yes Then Exit Sub

        End If

        Dim xxx_ManagerCARD As XXX_CLCARDManager = New XXX_CLCARDManager(Genel.Sql)

        ' Every item goes to the manager, ticked or not, carrying its Selected flag.
        _list.ToList.ForEach(Sub(x) xxx_ManagerCARD.List.Add(x))

        xxx_ManagerCARD.InsertToDatabase()

        ' Failures here do not undo the card insert, so the message says the cards were added.
        Try
            MuhasebeKodlariniEkle(xxx_ManagerCARD.List)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("Cariler eklendi. Muhasebe kodları eklenirken bir sorun oluştu.", "Dikkat", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try


        ' Keeps only unticked items, so exported cards cannot be offered again.
        _list = _list.Where(Function(x) x.Selected = False).ToList

        Listele()


    End Sub

    Private Sub MuhasebeKodlariniEkle(ByVal liste As List(Of XXX_CLCARD))

        Dim muhasebeKodBaslangic As String = VELRENIAAyarlar.CariKartMuhasebeKodBaslangici

        '---Muhasebe kodlar
        Dim xxx_EMUHACC As XXX_EMUHACCManager = New XXX_EMUHACCManager(Genel.Sql)

        ' Each accounting code is the prefix joined to the card code, e.g. prefix "120." with CODE
        ' "C1" gives "120.C1".
        liste.Select(Function(x) New XXX_EMUHACC With {
                .Selected = x.Selected,
                .CODE = muhasebeKodBaslangic & x.CODE,
                .DEFINITION_ = x.DEFINITION_
                }).ToList.ForEach(Sub(x) xxx_EMUHACC.List.Add(x))

        xxx_EMUHACC.InsertToDatabase()

        '--Accref (Muhasebe kodları ve cariler ile eşleşiyor.)
        Dim xxx_CRDACREF As XXX_CRDACREFManager = New XXX_CRDACREFManager(Genel.Sql)

        liste.Select(Function(x) New XXX_CRDACREF With {
                .Selected = x.Selected,
                .TRCODE = 5,
                .TYP = 1,
                .RECSTATUS = 0,
                .CARDREF = x.LOGICALREF,
                    .ACCOUNTREF = xxx_EMUHACC.List.First(Function(y) y.CODE = muhasebeKodBaslangic & x.CODE).LOGICALREF
                    }).ToList.ForEach(Sub(x) xxx_CRDACREF.List.Add(x))

        xxx_CRDACREF.InsertToDatabase()

    End Sub

    Private Sub btnYenile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnYenile.ItemClick

        Listele()

    End Sub

    Private Sub GridView1_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanged

        Dim rowId As String = GridView1.GetRowCellValue(e.RowHandle, "Id")

        ' Finds the item by the grid row's Id and sets the property named by the column, so column
        ' field names must match XXX_CLCARD property names.
        Dim Card = _list.Where(Function(x) x.Id = rowId).First
        Card.GetType.GetProperty(e.Column.FieldName).SetValue(Card, e.Value, Nothing)

    End Sub

    Private Sub GridView1_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles GridView1.RowCellClick

        If e.Button = MouseButtons.Right Then

            PopupMenu1.ShowPopup(GridControl1.PointToScreen(e.Location))

        End If
    End Sub

    Private Sub btnPopupTumunuIsaretle_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPopupTumunuIsaretle.ItemClick

        TumunuIsaretleKaldir(True)

    End Sub

    Private Sub btnPopupTumununIsaretiniKaldir_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPopupTumununIsaretiniKaldir.ItemClick

        TumunuIsaretleKaldir(False)

    End Sub

    Private Sub TumunuIsaretleKaldir(ByVal value As Boolean)

        ' Writes into the grid's rows only; _list is updated through GridView1_CellValueChanged.
        For i As Integer = 0 To GridView1.DataRowCount - 1
            GridView1.SetRowCellValue(i, "Selected", value)
        Next

    End Sub

    Private Sub btnAyarlar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAyarlar.ItemClick

        Dim frm As FormAyarlarCLCARD = New FormAyarlarCLCARD
        frm.ShowDialog()

    End Sub
End Class
