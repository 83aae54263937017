' Stand-in for DevExpress XtraGrid (GridControl, GridView, GridColumn, their event args) and the DevExpress.Data
' types the grid uses. GridControl hosts a System.Windows.Forms.DataGridView that shows its MainView's rows. The view
' binds the source through ListBindingHelper (DataTable, DataView, DataSet or BindingSource with DataMember, IList);
' a row handle is the index of a row in that bound list, which the DataGridView sorts in place (DataView.Sort), so
' handles follow the visible order. Looks and option groups are DevExpress.Utils.Bag; the few options that change
' behaviour (Editable, AllowEdit, MultiSelect, ShowIndicator, NewItemRowPosition, AllowSort, ColumnAutoWidth) are read
' from them. Check-box columns (RepositoryItemCheckEdit, or a Boolean field) are toggled by the view itself. No grouping:
' GroupCount is kept, rows stay flat (sorted by SortInfo). Exports write the visible rows:
' text, HTML, RTF by hand, xlsx through MiniExcel; PDF and print preview only say they are not available.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml.Linq
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum UnboundColumnType
        Bound
        [Integer]
        [Decimal]
        [DateTime]
        [String]
        [Boolean]
        [Object]
    End Enum

    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Action As CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
        Public Sub New(action As CollectionChangeAction, controllerRow As Integer)
            Me.Action = action : Me.ControllerRow = controllerRow
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid
    Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize
        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Public Const NewItemRowHandle As Integer = Integer.MinValue + 1
        Friend ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .MultiSelect = False}
        Private _ds As Object, _dm As String = "", _view As BaseView, initializing As Boolean

        Public Sub New()
            Controls.Add(Grid)
        End Sub

        Public Property DataSource As Object
            Get
                Return _ds
            End Get
            Set(value As Object)
                _ds = value : RefreshDataSource()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dm
            End Get
            Set(value As String)
                _dm = If(value, "") : RefreshDataSource()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _view
            End Get
            Set(value As BaseView)
                _view = value
                If value IsNot Nothing Then
                    If Not ViewCollection.Contains(value) Then ViewCollection.Add(value)
                    value.GridControl = Me
                End If
                RefreshDataSource()
            End Set
        End Property

        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property MenuManager As Object
        Public Property EmbeddedNavigator As Object = New Bag

        ''' <summary>Reads the data source again and shows it in the main view.</summary>
        Public Sub RefreshDataSource()
            If Not initializing AndAlso TypeOf _view Is GridView Then DirectCast(_view, GridView).Bind()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False : RefreshDataSource()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Protected initializing As Boolean
        Private _gc As GridControl

        Public Property Name As String = ""
        Public Property ViewCaption As String = ""
        Public Property Appearance As Object = New Bag
        Public Property OptionsBehavior As Object = New Bag
        Public Property OptionsLayout As Object = New Bag
        Public Property OptionsPrint As Object = New Bag

        Public Property GridControl As GridControl
            Get
                Return _gc
            End Get
            Set(value As GridControl)
                If value Is _gc Then Return
                _gc = value
                If value IsNot Nothing Then
                    Attach(value.Grid)
                    If value.MainView Is Nothing Then value.MainView = Me
                End If
            End Set
        End Property

        Protected MustOverride Sub Attach(grid As DataGridView)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            initializing = False
            If _gc IsNot Nothing Then _gc.RefreshDataSource()
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Value = value
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer
        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle : Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class

    Public Class RowObjectEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Row As Object
        Public Sub New(rowHandle As Integer, row As Object)
            Me.RowHandle = rowHandle : Me.Row = row
        End Sub
    End Class

    Public Class ValidateRowEventArgs
        Inherits RowObjectEventArgs
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
        Public Sub New(rowHandle As Integer, row As Object)
            MyBase.New(rowHandle, row)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class GridColumn
        Private _visibleIndex As Integer = -1
        Friend evalSource As DataTable, evalTable As DataTable

        Public Property Name As String = ""
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer = 75
        Public Property MinWidth As Integer
        Public Property MaxWidth As Integer
        Public Property ColumnEdit As RepositoryItem
        Public Property UnboundExpression As String = ""
        Public Property UnboundType As DevExpress.Data.UnboundColumnType
        Public Property OptionsColumn As Object = New Bag
        Public Property AppearanceCell As Object = New Bag
        Public Property AppearanceHeader As Object = New Bag
        Public Property DisplayFormat As Object = New Bag
        Public Property View As GridView

        ''' <summary>-1 hides the column; otherwise its place among the visible columns.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = Math.Max(-1, value)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If Not value Then
                    _visibleIndex = -1
                ElseIf _visibleIndex < 0 Then
                    _visibleIndex = Integer.MaxValue
                End If
            End Set
        End Property

        Public Function GetCaption() As String
            Return If(String.IsNullOrEmpty(Caption), FieldName, Caption)
        End Function
    End Class

    Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Private ReadOnly view As GridView

        Public Sub New(view As GridView)
            Me.view = view
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = view
            MyBase.InsertItem(index, item)
        End Sub

        Public Sub AddRange(columns As IEnumerable(Of GridColumn))
            For Each c In columns
                Add(c)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return ColumnByFieldName(fieldName)
            End Get
        End Property

        Public Function ColumnByFieldName(fieldName As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    Public Class GridColumnSortInfo
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property SortOrder As DevExpress.Data.ColumnSortOrder
        Public Sub New(column As GridColumn, sortOrder As DevExpress.Data.ColumnSortOrder)
            Me.Column = column : Me.SortOrder = sortOrder
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
    Public Class GridHitInfo
        Public Property RowHandle As Integer = GridControl.InvalidRowHandle
        Public Property Column As GridColumn
        Public Property HitPoint As Point
        Public ReadOnly Property InRow As Boolean
            Get
                Return RowHandle <> GridControl.InvalidRowHandle
            End Get
        End Property
        Public ReadOnly Property InRowCell As Boolean
            Get
                Return InRow AndAlso Column IsNot Nothing
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Enum GridMultiSelectMode
        RowSelect
        CellSelect
        CheckBoxRowSelect
    End Enum

    Public Enum DrawFocusRectStyle
        None
        CellFocus
        RowFocus
        RowFullFocus
    End Enum

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Class PopupMenuShowingEventArgs
        Inherits EventArgs
        Public ReadOnly Property HitInfo As GridHitInfo
        Public ReadOnly Property Point As Point
        Public Property Menu As Object
        Public Property Allow As Boolean = True
        Public Sub New(hitInfo As GridHitInfo, point As Point)
            Me.HitInfo = hitInfo : Me.Point = point
        End Sub
    End Class

    Public Class RowClickEventArgs
        Inherits MouseEventArgs
        Public ReadOnly Property RowHandle As Integer
        Public Property Handled As Boolean
        Public Sub New(e As MouseEventArgs, rowHandle As Integer)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    Public Class RowCellClickEventArgs
        Inherits RowClickEventArgs
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Sub New(e As MouseEventArgs, rowHandle As Integer, column As GridColumn, cellValue As Object)
            MyBase.New(e, rowHandle)
            Me.Column = column : Me.CellValue = cellValue
        End Sub
    End Class

    ''' <summary>The colours and font a style or draw event hands its handler; what the handler leaves is painted.</summary>
    Public Class GridCellAppearance
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property Options As Object = New Bag
    End Class

    ''' <summary>The row indicator cell's text and image.</summary>
    Public Class IndicatorInfo
        Public Property DisplayText As String = ""
        Public Property ImageIndex As Integer = -1
        Public Property IsRowIndicator As Boolean = True
    End Class

    Public Class RowStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As GridCellAppearance
        Public Sub New(rowHandle As Integer, appearance As GridCellAppearance)
            Me.RowHandle = rowHandle : Me.Appearance = appearance
        End Sub
    End Class

    Public Class RowCellStyleEventArgs
        Inherits RowStyleEventArgs
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property CellValue As Object
        Public Sub New(rowHandle As Integer, column As GridColumn, cellValue As Object, appearance As GridCellAppearance)
            MyBase.New(rowHandle, appearance)
            Me.Column = column : Me.CellValue = cellValue
        End Sub
    End Class

    Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Graphics As Graphics
        Public ReadOnly Property Bounds As Rectangle
        Public ReadOnly Property Info As IndicatorInfo
        Public ReadOnly Property Appearance As GridCellAppearance
        Public Property Handled As Boolean
        Public Sub New(rowHandle As Integer, graphics As Graphics, bounds As Rectangle, info As IndicatorInfo, appearance As GridCellAppearance)
            Me.RowHandle = rowHandle : Me.Graphics = graphics : Me.Bounds = bounds : Me.Info = info : Me.Appearance = appearance
        End Sub
    End Class

    Public Class GridView
        Inherits BaseView
        Private dgv As DataGridView, list As IList, props As PropertyDescriptorCollection
        Private focused As Integer = InvalidRow, quiet As Boolean, autoColumns As Boolean
        Private dirtyRow As Integer = InvalidRow, newRowAdded As Boolean, lastSet As String, editStart As Object, _indicatorWidth As Integer = -1
        Private Const InvalidRow As Integer = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Private Const NewItemRow As Integer = Global.DevExpress.XtraGrid.GridControl.NewItemRowHandle

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As New List(Of GridColumnSortInfo)
        Public Property OptionsView As Object = New Bag
        Public Property OptionsSelection As Object = New Bag
        Public Property OptionsCustomization As Object = New Bag
        Public Property OptionsMenu As Object = New Bag
        Public Property OptionsFind As Object = New Bag
        Public Property OptionsFilter As Object = New Bag
        Public Property OptionsNavigation As Object = New Bag
        Public Property OptionsDetail As Object = New Bag
        Public Property OptionsHint As Object = New Bag
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        Public Property RowHeight As Integer = -1
        Public Property ColumnPanelRowHeight As Integer = -1
        Public Property GroupCount As Integer
        Public Property FocusedColumn As GridColumn

        Public Event CellValueChanging(sender As Object, e As CellValueChangedEventArgs)
        Public Event CellValueChanged(sender As Object, e As CellValueChangedEventArgs)
        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        Public Event SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs)
        Public Event ShowingEditor(sender As Object, e As CancelEventArgs)
        Public Event HiddenEditor(sender As Object, e As EventArgs)
        Public Event ValidateRow(sender As Object, e As ValidateRowEventArgs)
        Public Event RowUpdated(sender As Object, e As RowObjectEventArgs)
        Public Event RowClick(sender As Object, e As RowClickEventArgs)
        Public Event RowCellClick(sender As Object, e As RowCellClickEventArgs)
        Public Event PopupMenuShowing(sender As Object, e As PopupMenuShowingEventArgs)
        Public Event RowStyle(sender As Object, e As RowStyleEventArgs)
        Public Event RowCellStyle(sender As Object, e As RowCellStyleEventArgs)
        Public Event CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs)

        Public Property IndicatorWidth As Integer
            Get
                Return _indicatorWidth
            End Get
            Set(value As Integer)
                _indicatorWidth = value
                If dgv IsNot Nothing AndAlso value >= 4 Then dgv.RowHeadersWidth = value
            End Set
        End Property

        ' ---- data ----

        ''' <summary>Data rows plus the new-item row when it is shown.</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return DataRowCount + If(NewRowShown(), 1, 0)
            End Get
        End Property

        Public ReadOnly Property DataRowCount As Integer
            Get
                Return If(list Is Nothing, 0, list.Count)
            End Get
        End Property

        Public Function GetRow(rowHandle As Integer) As Object
            If list Is Nothing OrElse rowHandle < 0 OrElse rowHandle >= list.Count Then Return Nothing
            Return list(rowHandle)
        End Function

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            Dim item = GetRow(rowHandle)
            Return If(TypeOf item Is DataRowView, DirectCast(item, DataRowView).Row, TryCast(item, DataRow))
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim item = GetRow(rowHandle)
            If item Is Nothing Then Return Nothing
            Dim pd = Prop(fieldName)
            If pd IsNot Nothing Then Return pd.GetValue(item)
            Dim c = Columns.ColumnByFieldName(fieldName)
            ' In this stub an unbound expression is evaluated only when the row is a DataRowView,
            ' because Evaluate needs a DataTable row. For any other list item the value is
            ' Nothing, whereas DevExpress evaluates unbound columns over any data source.
            If c Is Nothing OrElse c.UnboundExpression = "" OrElse Not TypeOf item Is DataRowView Then Return Nothing
            Return Evaluate(c, DirectCast(item, DataRowView).Row)
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            Return If(column Is Nothing, Nothing, GetRowCellValue(rowHandle, column.FieldName))
        End Function

        ''' <summary>Writes the value into the source row and raises CellValueChanged, as DevExpress does.</summary>
        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim item = GetRow(rowHandle), pd = Prop(fieldName)
            If item Is Nothing OrElse pd Is Nothing Then Return
            If TypeOf item Is DataRowView Then
                DirectCast(item, DataRowView).Row(pd.Name) = If(value Is Nothing, DBNull.Value, value)
            Else
                Dim t = If(Nullable.GetUnderlyingType(pd.PropertyType), pd.PropertyType)
                pd.SetValue(item, If(value Is Nothing OrElse IsDBNull(value), Nothing, CTypeDynamic(value, t)))
                If dgv IsNot Nothing AndAlso rowHandle < dgv.Rows.Count Then dgv.InvalidateRow(rowHandle)
            End If
            lastSet = rowHandle & ":" & pd.Name
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(rowHandle,
                If(Columns.ColumnByFieldName(fieldName), New GridColumn With {.FieldName = fieldName, .View = Me}), value))
        End Sub

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column IsNot Nothing Then SetRowCellValue(rowHandle, column.FieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(fieldName As String, value As Object)
            SetRowCellValue(focused, fieldName, value)
        End Sub

        Public Sub SetFocusedRowCellValue(column As GridColumn, value As Object)
            SetRowCellValue(focused, column, value)
        End Sub

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(focused, fieldName)
        End Function

        Public Property FocusedRowHandle As Integer
            Get
                Return focused
            End Get
            Set(value As Integer)
                MoveFocus(value, True)
            End Set
        End Property

        ''' <summary>Selected rows in ascending order; without multi-select, the focused row.</summary>
        Public Function GetSelectedRows() As Integer()
            Dim sel As New List(Of Integer)
            If dgv IsNot Nothing AndAlso MultiSelect() Then
                For Each r As DataGridViewRow In dgv.SelectedRows
                    If r.Index < DataRowCount Then sel.Add(r.Index)
                Next
                sel.Sort()
            End If
            If sel.Count = 0 AndAlso focused >= 0 AndAlso focused < DataRowCount Then sel.Add(focused)
            Return sel.ToArray()
        End Function

        Public Sub DeleteSelectedRows()
            If list Is Nothing OrElse list.IsFixedSize OrElse list.IsReadOnly Then Return
            For Each h In GetSelectedRows().Reverse()
                list.RemoveAt(h)
            Next
            If Not TypeOf list Is IBindingList Then Rebind()
            MoveFocus(If(DataRowCount = 0, InvalidRow, Math.Min(Math.Max(focused, 0), DataRowCount - 1)), True)
        End Sub

        ''' <summary>Shows the source's current contents; lists that do not notify are bound again.</summary>
        Public Sub RefreshData()
            If Not TypeOf list Is IBindingList Then Rebind()
            If dgv IsNot Nothing Then dgv.Invalidate()
        End Sub

        Public Sub CloseEditor()
            If dgv IsNot Nothing AndAlso dgv.IsCurrentCellInEditMode Then dgv.EndEdit()
        End Sub

        ''' <summary>Writes the open editor's value to the cell and leaves it open.</summary>
        Public Sub PostEditor()
            If dgv IsNot Nothing AndAlso dgv.IsCurrentCellInEditMode Then dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        ''' <summary>Closes the editor, ends the row's edit in the source and raises RowUpdated if it was changed.</summary>
        Public Sub UpdateCurrentRow()
            CloseEditor()
            Dim item = TryCast(GetRow(focused), IEditableObject)
            If item IsNot Nothing Then item.EndEdit()
            If dirtyRow = focused Then RaiseRowUpdated(focused)
        End Sub

        ''' <summary>
        ''' The body is empty in this stub. Rows are never grouped here, so there is nothing to
        ''' expand. DevExpress expands every group row of a grouped view.
        ''' </summary>
        Public Sub ExpandAllGroups()
        End Sub

        ''' <summary>Rows stay flat, so there are no group rows: a data row's handle comes back as it is.</summary>
        Public Function GetDataRowHandleByGroupRowHandle(groupRowHandle As Integer) As Integer
            Return groupRowHandle
        End Function

        ' ---- layout and exports ----

        Public Sub SaveLayoutToXml(path As String, Optional options As Object = Nothing)
            ' Only the options argument's absence and each column's name, field name, visible
            ' index and width are written here, under a GridLayout root of this stub's own.
            ' DevExpress saves a far fuller layout (sorting, filtering, view options) in its own
            ' serializer format, so a file written by DevExpress cannot be read back by
            ' RestoreLayoutFromXml here, nor the reverse.
            TakeGridLayout()
            Dim x = New XElement("GridLayout", New XAttribute("ViewName", Name), Columns.Select(Function(c) New XElement("Column",
                New XAttribute("Name", c.Name), New XAttribute("FieldName", c.FieldName),
                New XAttribute("VisibleIndex", c.VisibleIndex), New XAttribute("Width", c.Width))))
            x.Save(path)
        End Sub

        Public Sub RestoreLayoutFromXml(path As String, Optional options As Object = Nothing)
            ' The options argument is ignored. Only widths and visible indexes come back: SortInfo
            ' and every option bag are left as they are. A column is matched first by a non-empty
            ' Name, then by FieldName.
            For Each x In XElement.Load(path).Elements("Column")
                Dim c = If(Columns.FirstOrDefault(Function(k) k.Name <> "" AndAlso k.Name = CStr(x.@Name)), Columns.ColumnByFieldName(x.@FieldName))
                If c Is Nothing Then Continue For
                c.VisibleIndex = CInt(x.@VisibleIndex) : c.Width = CInt(x.@Width)
            Next
            Rebind()
        End Sub

        Public Sub ExportToText(path As String, Optional options As Object = Nothing)
            ' Each export in this stub ignores its options argument. The text file is
            ' tab-separated: one caption line, then one line per data row, each value formatted by
            ' the column's DisplayFormat.
            File.WriteAllLines(path, ExportTable().Select(Function(r) String.Join(vbTab, r)), Encoding.UTF8)
        End Sub

        Public Sub ExportToHtml(path As String, Optional options As Object = Nothing)
            Dim sb As New StringBuilder("<html><head><meta charset=""utf-8""><title>" & WebUtility.HtmlEncode(ViewCaption) &
                "</title></head><body><table border=""1"" cellspacing=""0"">" & vbCrLf)
            Dim t = ExportTable()
            For i = 0 To t.Count - 1
                Dim tag = If(i = 0, "th", "td")
                sb.Append("<tr>").Append(String.Concat(t(i).Select(Function(s) $"<{tag}>{WebUtility.HtmlEncode(s)}</{tag}>"))).Append("</tr>" & vbCrLf)
            Next
            File.WriteAllText(path, sb.Append("</table></body></html>").ToString(), Encoding.UTF8)
        End Sub

        Public Sub ExportToRtf(path As String, Optional options As Object = Nothing)
            Dim sb As New StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Tahoma;}}\f0\fs16" & vbCrLf)
            For Each r In ExportTable()
                sb.Append("\trowd")
                For i = 1 To r.Length
                    sb.Append("\cellx").Append(i * 1800)
                Next
                sb.Append(String.Concat(r.Select(Function(s) "\intbl " & RtfText(s) & "\cell"))).Append("\row" & vbCrLf)
            Next
            File.WriteAllText(path, sb.Append("}").ToString(), Encoding.ASCII)
        End Sub

        ''' <summary>Visible columns and rows as an xlsx sheet (MiniExcel); values keep their types.</summary>
        Public Sub ExportToXlsx(path As String, Optional options As Object = Nothing)
            Dim cols = VisibleColumns(), table As New DataTable("Sheet1")
            For Each c In cols
                Dim name = c.GetCaption(), n = 1
                While table.Columns.Contains(name)
                    n += 1 : name = c.GetCaption() & " " & n
                End While
                table.Columns.Add(name, GetType(Object))
            Next
            For i = 0 To DataRowCount - 1
                Dim h = i
                table.Rows.Add(cols.Select(Function(c) CellForSheet(GetRowCellValue(h, c))).ToArray())
            Next
            MiniExcelLibs.MiniExcel.SaveAs(path, table, overwriteFile:=True)
        End Sub

        Public Sub ExportToPdf(path As String, Optional options As Object = Nothing)
            MessageBox.Show("PDF export is not available in this build.", ViewCaption)
        End Sub

        Public Sub ShowPrintPreview()
            MessageBox.Show("Print preview is not available in this build.", ViewCaption)
        End Sub

        ' ---- binding ----

        Friend Sub Bind()
            If GridControl Is Nothing OrElse initializing Then Return
            Dim ds = GridControl.DataSource
            ' A DataMember the new source lacks (a plain DataTable after a DataSet) binds the source itself.
            Dim m = GridControl.DataMember
            If ds IsNot Nothing AndAlso Not String.IsNullOrEmpty(m) AndAlso ListBindingHelper.GetListItemProperties(ds).Find(m, True) Is Nothing Then m = ""
            list = If(ds Is Nothing, Nothing, TryCast(ListBindingHelper.GetList(ds, m), IList))
            props = If(list Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(list))
            If autoColumns OrElse Columns.Count = 0 Then PopulateColumns()
            Dim sortable = TryCast(list, IBindingListView)
            ' SortInfo is read only while binding. Entries changed later take effect at the next
            ' Bind (a new DataSource, DataMember, MainView or EndInit), whereas DevExpress
            ' re-sorts as soon as SortInfo changes. A list that cannot sort keeps its source
            ' order.
            If sortable IsNot Nothing AndAlso sortable.SupportsSorting AndAlso SortInfo.Count > 0 Then
                Dim sorts = SortInfo.Where(Function(s) s.Column IsNot Nothing AndAlso Prop(s.Column.FieldName) IsNot Nothing).
                    Select(Function(s) New ListSortDescription(Prop(s.Column.FieldName),
                        If(s.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, ListSortDirection.Descending, ListSortDirection.Ascending))).ToArray()
                If sorts.Length > 0 Then sortable.ApplySort(New ListSortDescriptionCollection(sorts))
            End If
            focused = InvalidRow
            Rebind()
            MoveFocus(If(DataRowCount > 0, 0, InvalidRow), True)
        End Sub

        Private Sub Rebind()
            If dgv Is Nothing Then Return
            quiet = True
            Try
                dgv.DataSource = Nothing
                Build()
                dgv.DataSource = list
                ShowFocus(focused)
            Finally
                quiet = False
            End Try
        End Sub

        Private Sub PopulateColumns()
            Columns.Clear()
            autoColumns = props IsNot Nothing
            If props Is Nothing Then Return
            For Each pd As PropertyDescriptor In props
                If GetType(IList).IsAssignableFrom(pd.PropertyType) Then Continue For
                Columns.Add(New GridColumn With {.Name = "col" & pd.Name, .FieldName = pd.Name, .Caption = pd.DisplayName, .VisibleIndex = Columns.Count})
            Next
        End Sub

        ''' <summary>Makes the DataGridView's columns from the visible GridColumns and reads the options it follows.</summary>
        Private Sub Build()
            If dgv Is Nothing Then Return
            Dim autoWidth = Not Opt(OptionsView, "ColumnAutoWidth", True).Equals(False)
            dgv.MultiSelect = MultiSelect()
            dgv.AllowUserToAddRows = NewRowShown()
            dgv.RowHeadersVisible = Not Opt(OptionsView, "ShowIndicator", True).Equals(False)
            dgv.AllowUserToOrderColumns = Not Opt(OptionsCustomization, "AllowColumnMoving", True).Equals(False)
            dgv.AutoSizeColumnsMode = If(autoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            If RowHeight > 0 Then dgv.RowTemplate.Height = RowHeight
            If ColumnPanelRowHeight > 0 Then dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing : dgv.ColumnHeadersHeight = ColumnPanelRowHeight
            If _indicatorWidth >= 4 Then dgv.RowHeadersWidth = _indicatorWidth
            Dim sortable = TypeOf list Is IBindingList AndAlso Not Opt(OptionsCustomization, "AllowSort", True).Equals(False)
            dgv.Columns.Clear()
            For Each c In VisibleColumns()
                Dim pd = Prop(c.FieldName), dc As DataGridViewColumn
                Dim check = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
                If check IsNot Nothing OrElse (c.ColumnEdit Is Nothing AndAlso pd IsNot Nothing AndAlso pd.PropertyType Is GetType(Boolean)) Then
                    Dim cb As New DataGridViewCheckBoxColumn With {.ReadOnly = True}
                    If check IsNot Nothing Then cb.TrueValue = check.ValueChecked : cb.FalseValue = check.ValueUnchecked
                    dc = cb
                Else
                    dc = New DataGridViewTextBoxColumn()
                    Dim fmt = TryCast(c.DisplayFormat.FormatString, String)
                    If fmt <> "" Then dc.DefaultCellStyle.Format = fmt
                End If
                dc.Name = c.Name : dc.Tag = c : dc.HeaderText = c.GetCaption()
                dc.DataPropertyName = If(pd Is Nothing, "", pd.Name)
                dc.MinimumWidth = Math.Max(2, c.MinWidth)
                If autoWidth Then dc.FillWeight = Math.Max(1, c.Width) Else dc.Width = Math.Max(dc.MinimumWidth, c.Width)
                dc.SortMode = If(sortable AndAlso pd IsNot Nothing, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                dgv.Columns.Add(dc)
            Next
            If FocusedColumn Is Nothing OrElse Not FocusedColumn.Visible Then FocusedColumn = VisibleColumns().FirstOrDefault()
        End Sub

        ''' <summary>Takes the user's column widths and order from the DataGridView.</summary>
        Private Sub TakeGridLayout()
            If dgv Is Nothing Then Return
            For Each dc As DataGridViewColumn In dgv.Columns
                Dim c = DirectCast(dc.Tag, GridColumn)
                c.VisibleIndex = dc.DisplayIndex
                If dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None Then c.Width = dc.Width
            Next
        End Sub

        Private Function VisibleColumns() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function

        Private Function Prop(fieldName As String) As PropertyDescriptor
            Return If(props Is Nothing OrElse String.IsNullOrEmpty(fieldName), Nothing, props.Find(fieldName, True))
        End Function

        Private Function MultiSelect() As Boolean
            Return Opt(OptionsSelection, "MultiSelect", False).Equals(True)
        End Function

        Private Function NewRowShown() As Boolean
            Dim p = Opt(OptionsView, "NewItemRowPosition", NewItemRowPosition.None)
            ' Top and Bottom behave alike in this stub: the DataGridView's new row always comes
            ' last. DevExpress draws the new-item row above the data for Top. The new-item row is
            ' shown only for IBindingList sources.
            Return TypeOf p Is NewItemRowPosition AndAlso Not p.Equals(NewItemRowPosition.None) AndAlso TypeOf list Is IBindingList
        End Function

        ''' <summary>An option read from a Bag: the value set on it, or the default when none was set.</summary>
        Private Shared Function Opt(bag As Object, name As String, def As Object) As Object
            Dim v = CallByName(bag, name, CallType.Get)
            Return If(TypeOf v Is Bag, def, v)
        End Function

        ''' <summary>An unbound column's expression, which uses DataColumn.Expression syntax, on one source row.</summary>
        Private Shared Function Evaluate(c As GridColumn, row As DataRow) As Object
            Try
                If c.evalSource IsNot row.Table Then
                    c.evalTable = row.Table.Clone()
                    c.evalTable.Columns.Add("__unbound__", GetType(Object), c.UnboundExpression)
                    c.evalSource = row.Table
                End If
                c.evalTable.Rows.Clear() : c.evalTable.ImportRow(row)
                Dim v = c.evalTable.Rows(0)("__unbound__")
                Dim t = {Nothing, GetType(Integer), GetType(Decimal), GetType(DateTime), GetType(String), GetType(Boolean), Nothing}(c.UnboundType)
                Return If(t Is Nothing OrElse IsDBNull(v), v, CTypeDynamic(v, t))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Private Function DisplayText(rowHandle As Integer, c As GridColumn) As String
            Dim v = GetRowCellValue(rowHandle, c), fmt = TryCast(c.DisplayFormat.FormatString, String)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return If(fmt <> "" AndAlso TypeOf v Is IFormattable, DirectCast(v, IFormattable).ToString(fmt, Nothing), v.ToString())
        End Function

        Private Function ExportTable() As List(Of String())
            Dim cols = VisibleColumns()
            Dim t As New List(Of String()) From {cols.Select(Function(c) c.GetCaption()).ToArray()}
            For i = 0 To DataRowCount - 1
                Dim h = i
                t.Add(cols.Select(Function(c) DisplayText(h, c)).ToArray())
            Next
            Return t
        End Function

        Private Shared Function CellForSheet(v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            Return If(TypeOf v Is String OrElse TypeOf v Is DateTime OrElse TypeOf v Is Boolean OrElse TypeOf v Is Decimal OrElse
                      (v.GetType().IsPrimitive AndAlso Not TypeOf v Is Char), v, v.ToString())
        End Function

        Private Shared Function RtfText(s As String) As String
            Dim sb As New StringBuilder()
            For Each ch In s
                If ch = "\"c OrElse ch = "{"c OrElse ch = "}"c Then
                    sb.Append("\"c).Append(ch)
                ElseIf AscW(ch) > 127 OrElse AscW(ch) < 32 Then
                    sb.Append("\u").Append(CShort(AscW(ch) - If(AscW(ch) > 32767, 65536, 0))).Append("?"c)
                Else
                    sb.Append(ch)
                End If
            Next
            Return sb.ToString()
        End Function

        ' ---- the DataGridView's events ----

        Protected Overrides Sub Attach(grid As DataGridView)
            dgv = grid
            AddHandler grid.CurrentCellChanged, AddressOf OnCurrentCellChanged
            ' Handlers here always get CollectionChangeAction.Refresh and ControllerRow -1, so
            ' they must read GetSelectedRows themselves. DevExpress can also report a single Add
            ' or Remove with the row's handle.
            AddHandler grid.SelectionChanged, Sub() If Not quiet AndAlso MultiSelect() Then RaiseEvent SelectionChanged(Me, New DevExpress.Data.SelectionChangedEventArgs(CollectionChangeAction.Refresh, -1))
            AddHandler grid.CellBeginEdit, AddressOf OnCellBeginEdit
            AddHandler grid.CellEndEdit, AddressOf OnCellEndEdit
            AddHandler grid.CellMouseClick, Sub(s, e) If e.Button = MouseButtons.Left AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then ToggleCheck(e.RowIndex, e.ColumnIndex)
            AddHandler grid.KeyDown, Sub(s, e) If e.KeyCode = Keys.Space AndAlso grid.CurrentCell IsNot Nothing AndAlso Not grid.IsCurrentCellInEditMode Then ToggleCheck(grid.CurrentCell.RowIndex, grid.CurrentCell.ColumnIndex)
            AddHandler grid.UserAddedRow, Sub() newRowAdded = True
            AddHandler grid.RowLeave, Sub(s, e) If Not quiet AndAlso grid.IsHandleCreated Then grid.BeginInvoke(New Action(Of Integer)(AddressOf EndRow), ToHandle(e.RowIndex))
            AddHandler grid.MouseDown, AddressOf OnMouseDown
            AddHandler grid.MouseUp, AddressOf OnMouseUp
            AddHandler grid.CellFormatting, AddressOf OnCellFormatting
            AddHandler grid.CellPainting, AddressOf OnCellPainting
            AddHandler grid.DataError, Sub(s, e) e.ThrowException = False
        End Sub

        ''' <summary>A DataGridView row index as a row handle (its new row is the new-item row).</summary>
        Private Function ToHandle(rowIndex As Integer) As Integer
            If rowIndex < 0 Then Return InvalidRow
            Return If(rowIndex >= DataRowCount, NewItemRow, rowIndex)
        End Function

        ''' <summary>Puts the DataGridView's current cell on the row, raising no events.</summary>
        Private Sub ShowFocus(h As Integer)
            If dgv Is Nothing OrElse h < 0 OrElse h >= dgv.Rows.Count OrElse dgv.Columns.Count = 0 Then Return
            Dim wasQuiet = quiet
            quiet = True
            Try
                dgv.CurrentCell = dgv(If(dgv.CurrentCell Is Nothing, dgv.Columns.GetFirstColumn(DataGridViewElementStates.Visible).Index, dgv.CurrentCell.ColumnIndex), h)
            Finally
                quiet = wasQuiet
            End Try
        End Sub

        Private Sub MoveFocus(h As Integer, moveGrid As Boolean)
            If moveGrid Then ShowFocus(h)
            If h = focused Then Return
            Dim prev = focused
            focused = h
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, h))
        End Sub

        Private Sub OnCurrentCellChanged(sender As Object, e As EventArgs)
            If quiet OrElse dgv.CurrentCell Is Nothing Then Return
            FocusedColumn = TryCast(dgv.Columns(dgv.CurrentCell.ColumnIndex).Tag, GridColumn)
            MoveFocus(ToHandle(dgv.CurrentCell.RowIndex), False)
        End Sub

        ''' <summary>Editable, the column's AllowEdit and ShowingEditor decide whether the cell may be edited.</summary>
        Private Function MayEdit(c As GridColumn) As Boolean
            If c Is Nothing OrElse Opt(OptionsBehavior, "Editable", True).Equals(False) OrElse Opt(c.OptionsColumn, "AllowEdit", True).Equals(False) Then Return False
            Dim ce As New CancelEventArgs()
            RaiseEvent ShowingEditor(Me, ce)
            Return Not ce.Cancel
        End Function

        Private Sub OnCellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
            Dim c = TryCast(dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            e.Cancel = Not MayEdit(c)
            If Not e.Cancel Then editStart = GetRowCellValue(ToHandle(e.RowIndex), c)
        End Sub

        ''' <summary>A text edit the DataGridView has written to the source: CellValueChanging and CellValueChanged.</summary>
        Private Sub OnCellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
            Dim c = TryCast(dgv.Columns(e.ColumnIndex).Tag, GridColumn), h = ToHandle(e.RowIndex), value = GetRowCellValue(h, c)
            If h >= 0 AndAlso Prop(c?.FieldName) IsNot Nothing AndAlso Not Equals(value, editStart) Then UserEdit(h, c, value)
            editStart = Nothing
            RaiseEvent HiddenEditor(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Check boxes are toggled here (the DataGridView keeps them read-only), by a click or the space bar.</summary>
        Private Sub ToggleCheck(rowIndex As Integer, columnIndex As Integer)
            Dim cb = TryCast(dgv.Columns(columnIndex), DataGridViewCheckBoxColumn), c = TryCast(dgv.Columns(columnIndex).Tag, GridColumn), h = ToHandle(rowIndex)
            If cb Is Nothing OrElse h < 0 OrElse Prop(c?.FieldName) Is Nothing OrElse Not MayEdit(c) Then Return
            Dim isChecked = IsCheckedValue(GetRowCellValue(h, c), cb)
            UserEdit(h, c, If(cb.TrueValue Is Nothing, CObj(Not isChecked), If(isChecked, cb.FalseValue, cb.TrueValue)))
            If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then DirectCast(c.ColumnEdit, RepositoryItemCheckEdit).RaiseCheckedChanged(c.ColumnEdit)
            dgv.InvalidateCell(columnIndex, rowIndex)
            RaiseEvent HiddenEditor(Me, EventArgs.Empty)
        End Sub

        Private Shared Function IsCheckedValue(v As Object, cb As DataGridViewCheckBoxColumn) As Boolean
            If cb.TrueValue IsNot Nothing Then Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CStr(v) = CStr(cb.TrueValue)
            Return TypeOf v Is Boolean AndAlso CBool(v)
        End Function

        ''' <summary>The user's new value: CellValueChanging, then the value is written (raising CellValueChanged)
        ''' unless a handler already wrote that cell.</summary>
        Private Sub UserEdit(h As Integer, c As GridColumn, value As Object)
            lastSet = Nothing
            ' In this stub CellValueChanging is raised once, after the cell's edit has ended,
            ' carrying the final value. DevExpress raises it while the editor is still open, as
            ' the edited value changes.
            RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(h, c, value))
            If lastSet <> h & ":" & Prop(c.FieldName).Name Then SetRowCellValue(h, c, value)
            dirtyRow = h
        End Sub

        ''' <summary>After the user has left a row (the DataGridView has then committed it): ValidateRow and RowUpdated if
        ''' the user changed it.</summary>
        Private Sub EndRow(h As Integer)
            If dirtyRow <> h Then Return
            ' Valid and ErrorText set by a handler are not read in this stub, and RowUpdated
            ' follows regardless. DevExpress keeps focus on a row marked invalid and shows
            ' ErrorText instead.
            RaiseEvent ValidateRow(Me, New ValidateRowEventArgs(h, GetRow(h)))
            RaiseRowUpdated(h)
        End Sub

        Private Sub RaiseRowUpdated(h As Integer)
            Dim isNew = newRowAdded
            dirtyRow = InvalidRow : newRowAdded = False
            RaiseEvent RowUpdated(Me, New RowObjectEventArgs(If(isNew, NewItemRow, h), GetRow(h)))
        End Sub

        Private Sub OnMouseDown(sender As Object, e As MouseEventArgs)
            Dim hit = dgv.HitTest(e.X, e.Y)
            If e.Button = MouseButtons.Right AndAlso hit.RowIndex >= 0 AndAlso hit.ColumnIndex >= 0 AndAlso Not dgv.Rows(hit.RowIndex).Selected Then
                dgv.CurrentCell = dgv(hit.ColumnIndex, hit.RowIndex)
            End If
        End Sub

        Private Sub OnMouseUp(sender As Object, e As MouseEventArgs)
            Dim hit = dgv.HitTest(e.X, e.Y), h = ToHandle(hit.RowIndex)
            Dim c = If(hit.ColumnIndex >= 0, TryCast(dgv.Columns(hit.ColumnIndex).Tag, GridColumn), Nothing)
            If hit.RowIndex >= 0 Then
                RaiseEvent RowClick(Me, New RowClickEventArgs(e, h))
                If c IsNot Nothing Then RaiseEvent RowCellClick(Me, New RowCellClickEventArgs(e, h, c, GetRowCellValue(h, c)))
            End If
            If e.Button = MouseButtons.Right Then
                Dim info As New GridHitInfo With {.HitPoint = e.Location, .Column = c, .RowHandle = If(hit.RowIndex >= 0, h, InvalidRow)}
                ' Nothing reads e.Menu or e.Allow after this event in this stub, so no menu is
                ' shown unless a handler shows one itself. DevExpress displays the menu left in
                ' e.Menu when Allow is True.
                RaiseEvent PopupMenuShowing(Me, New PopupMenuShowingEventArgs(info, e.Location))
            End If
        End Sub

        ''' <summary>Unbound values, then RowStyle and RowCellStyle; the colours and font they leave are used.</summary>
        Private Sub OnCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.RowIndex >= DataRowCount Then Return
            Dim c = TryCast(dgv.Columns(e.ColumnIndex).Tag, GridColumn)
            If c Is Nothing Then Return
            If c.UnboundExpression <> "" AndAlso dgv.Columns(e.ColumnIndex).DataPropertyName = "" Then e.Value = GetRowCellValue(e.RowIndex, c)
            Dim cb = TryCast(dgv.Columns(e.ColumnIndex), DataGridViewCheckBoxColumn)
            If cb IsNot Nothing Then e.Value = IsCheckedValue(e.Value, cb) : e.FormattingApplied = True
            Dim a As New GridCellAppearance With {.ForeColor = e.CellStyle.ForeColor, .BackColor = e.CellStyle.BackColor, .Font = If(e.CellStyle.Font, dgv.Font)}
            ' This runs for each cell as it is formatted, so RowStyle is raised once per visible
            ' cell rather than once per row as in DevExpress. The same appearance object is then
            ' passed on to RowCellStyle for that cell.
            RaiseEvent RowStyle(Me, New RowStyleEventArgs(e.RowIndex, a))
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(e.RowIndex, c, e.Value, a))
            e.CellStyle.ForeColor = a.ForeColor : e.CellStyle.BackColor = a.BackColor
            If a.Font IsNot Nothing Then e.CellStyle.Font = a.Font
        End Sub

        ''' <summary>The row indicator: CustomDrawRowIndicator may give it a text, which is drawn.</summary>
        Private Sub OnCellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
            If e.ColumnIndex <> -1 OrElse e.RowIndex < 0 Then Return
            Dim info As New IndicatorInfo, a As New GridCellAppearance With {.Font = If(e.CellStyle.Font, dgv.Font), .ForeColor = e.CellStyle.ForeColor}
            Dim args As New RowIndicatorCustomDrawEventArgs(ToHandle(e.RowIndex), e.Graphics, e.CellBounds, info, a)
            RaiseEvent CustomDrawRowIndicator(Me, args)
            ' Only DisplayText is drawn in this stub; Info.ImageIndex is never read. DevExpress
            ' paints the indicator image that ImageIndex selects.
            If args.Handled OrElse String.IsNullOrEmpty(info.DisplayText) Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            TextRenderer.DrawText(e.Graphics, info.DisplayText, If(a.Font, dgv.Font), e.CellBounds, If(a.ForeColor.IsEmpty, SystemColors.ControlText, a.ForeColor), TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
            e.Handled = True
        End Sub
    End Class
End Namespace
