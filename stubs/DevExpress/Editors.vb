' Stand-in for DevExpress XtraEditors: each editor is the nearest System.Windows.Forms control, with
' EditValue and the Properties (repository item) members the program reads and writes.
Imports System.Collections.ObjectModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class XtraForm
        Inherits Form
        Public Property LookAndFeel As Object = New Bag
        Public Property Appearance As Object = New Bag
    End Class

    Public Class XtraUserControl
        Inherits UserControl
        Public Property LookAndFeel As Object = New Bag
    End Class

    Public Class XtraMessageBox
        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function
        Public Shared Function Show(text As String, caption As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None, Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon, defaultButton)
        End Function
        Public Shared Function Show(owner As IWin32Window, text As String, Optional caption As String = "", Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class

    Public Class SimpleButton
        Inherits Button
        Public Shadows Property Appearance As Object = New Bag
        Public Property ImageOptions As Object = New Bag
        Public Property LookAndFeel As Object = New Bag
    End Class

    Public Class LabelControl
        Inherits Label
        Public Property Appearance As Object = New Bag
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Public Property Appearance As Object = New Bag
        Public Property AppearanceCaption As Object = New Bag
    End Class

    Public Class PanelControl
        Inherits Panel
        Public Property Appearance As Object = New Bag
    End Class

    Public Class TextEdit
        Inherits TextBox
        Public Event EditValueChanged As EventHandler
        ''' <summary>
        ''' Declared but never raised by this stub, so a handler cannot veto a change; DevExpress
        ''' raises it before each edit value change.
        ''' </summary>
        Public Event EditValueChanging As ChangingEventHandler
        Private ReadOnly props As RepositoryItemTextEdit

        Public Sub New()
            props = CreateProperties()
            props.Owner = Me
        End Sub
        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function
        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return props
            End Get
        End Property
        Public Property EditValue As Object
            Get
                ' EditValue reads back the text, so a number or date set here comes back as its
                ' string and Nothing or DBNull comes back as "", whereas DevExpress returns the
                ' object that was set.
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing OrElse IsDBNull(value), "", value.ToString())
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Both
        End Sub
    End Class

    Public Class HyperLinkEdit
        Inherits TextEdit
    End Class

    ' A text box with a button at its right edge that raises ButtonClick.
    Public Class ButtonEdit
        Inherits TextEdit
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Sub New()
            Dim b As New Button With {.Text = "...", .Dock = DockStyle.Right, .Width = 22}
            AddHandler b.Click, Sub() PerformButtonClick()
            Controls.Add(b)
        End Sub
        Public Sub PerformButtonClick()
            ' Every click on the single "..." button reports the first entry of
            ' Properties.Buttons, or a new EditorButton when that list is empty, however many
            ' buttons are listed; DevExpress draws each listed button and reports the one clicked.
            RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(If(Properties.Buttons.Count > 0, Properties.Buttons(0), New EditorButton)))
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Public Event EditValueChanging As ChangingEventHandler
        Public Event EditValueChanged As EventHandler
        Public ReadOnly Property Properties As New RepositoryItemCheckEdit With {.Owner = Me}
        Public Property EditValue As Object
            Get
                ' The Boolean Checked is returned and the ValueChecked and ValueUnchecked of
                ' Properties are ignored, unlike DevExpress, which returns those values.
                Return Checked
            End Get
            Set(value As Object)
                Checked = Not (value Is Nothing OrElse IsDBNull(value)) AndAlso CBool(value)
            End Set
        End Property
        Protected Overrides Sub OnClick(e As EventArgs)
            Dim args As New ChangingEventArgs(Checked, Not Checked)
            RaiseEvent EditValueChanging(Me, args)
            If Not args.Cancel Then MyBase.OnClick(e)
        End Sub
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As New RepositoryItemComboBox With {.Owner = Me}
        Public Property EditValue As Object
            Get
                Return If(SelectedItem, CObj(Text))
            End Get
            Set(value As Object)
                Dim i = If(value Is Nothing, -1, Items.IndexOf(value))
                If i >= 0 Then SelectedIndex = i Else Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
    End Class

    ' EditValue is the picked item's Value, Nothing while no item is picked.
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit
        ''' <summary>
        ''' Read-only here, so assigning a value cannot pick an item, unlike DevExpress, where
        ''' setting EditValue selects the item with that Value.
        ''' </summary>
        Public Shadows ReadOnly Property EditValue As Object
            Get
                Return TryCast(SelectedItem, ImageComboBoxItem)?.Value
            End Get
        End Property
    End Class

    ' Checked items are kept in Properties.Items; Text and EditValue list the checked values, comma separated.
    Public Class CheckedComboBoxEdit
        Inherits ComboBox
        Public Event Closed As ClosedEventHandler
        ''' <summary>
        ''' The drop-down is a plain list without check boxes, so the user cannot check items and
        ''' checks change only through EditValue or CheckState set in code, unlike the DevExpress
        ''' checked list.
        ''' </summary>
        Public ReadOnly Property Properties As New RepositoryItemCheckedComboBoxEdit With {.Owner = Me}
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Dim wanted = If(value, "").ToString().Split(","c).Select(Function(s) s.Trim()).ToList()
                For Each item In Properties.Items
                    item.CheckState = If(wanted.Contains(CStr(item.Value)), CheckState.Checked, CheckState.Unchecked)
                Next
                RefreshEditValue()
            End Set
        End Property
        Public Sub RefreshEditValue()
            Text = String.Join(", ", Properties.Items.Where(Function(i) i.CheckState = CheckState.Checked).Select(Function(i) CStr(i.Value)))
        End Sub
        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            RaiseEvent Closed(Me, New ClosedEventArgs)
        End Sub
    End Class

    Public Class DateEdit
        Inherits DateTimePicker
        Public ReadOnly Property Properties As New RepositoryItemDateEdit With {.Owner = Me}
        ' Until a date is set or picked the editor is empty: EditValue Nothing, Text "" (the culture's short date after).
        Private bos As Boolean = True
        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub
        Public Overrides Property Text As String
            Get
                Return If(bos, "", Value.ToShortDateString())
            End Get
            Set(v As String)
                MyBase.Text = v
            End Set
        End Property
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            bos = False
            MyBase.OnValueChanged(e)
        End Sub
        Public Property DateTime As Date
            Get
                ' Returns the picker's current date even while the editor is empty, whereas
                ' DevExpress gives DateTime.MinValue when EditValue is null.
                Return Value
            End Get
            Set(v As Date)
                Value = v : bos = False
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return If(bos, Nothing, CObj(Value))
            End Get
            Set(v As Object)
                bos = v Is Nothing OrElse IsDBNull(v) OrElse v.ToString() = ""
                If Not bos Then Value = CDate(v)
            End Set
        End Property
    End Class

    Public Class PictureEdit
        Inherits PictureBox
        Public ReadOnly Property Properties As New RepositoryItemPictureEdit With {.Owner = Me}
        Public Property EditValue As Object
            Get
                Return Image
            End Get
            Set(value As Object)
                Image = TryCast(value, Image)
            End Set
        End Property
    End Class

    Public Class ProgressBarControl
        Inherits ProgressBar
        Public ReadOnly Property Properties As New RepositoryItemProgressBar With {.Owner = Me}
        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(v As Integer)
                Value = Math.Max(Minimum, Math.Min(Maximum, v))
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Position = CInt(v)
            End Set
        End Property
    End Class

    ' One radio button for each Properties.Items entry; EditValue is the checked item's Value.
    Public Class RadioGroup
        Inherits FlowLayoutPanel
        Public Event SelectedIndexChanged As EventHandler
        Public Event EditValueChanged As EventHandler
        Public ReadOnly Property Properties As New RepositoryItemRadioGroup With {.Owner = Me}
        Private current As Integer = -1

        Friend Sub Rebuild()
            Controls.Clear()
            For i = 0 To Properties.Items.Count - 1
                Dim index = i
                Dim r As New RadioButton With {.Text = Properties.Items(i).Description, .AutoSize = True, .Checked = (i = current)}
                AddHandler r.CheckedChanged, Sub(s, e) If DirectCast(s, RadioButton).Checked Then SelectedIndex = index
                Controls.Add(r)
            Next
        End Sub
        Public Property SelectedIndex As Integer
            Get
                Return current
            End Get
            Set(value As Integer)
                If value = current Then Return
                current = value
                For i = 0 To Controls.Count - 1
                    DirectCast(Controls(i), RadioButton).Checked = (i = value)
                Next
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return If(current >= 0 AndAlso current < Properties.Items.Count, Properties.Items(current).Value, Nothing)
            End Get
            Set(value As Object)
                SelectedIndex = Properties.Items.FindIndex(Function(i) Object.Equals(i.Value, value) OrElse (i.Value IsNot Nothing AndAlso value IsNot Nothing AndAlso i.Value.ToString() = value.ToString()))
            End Set
        End Property
    End Class

    Public Class ImageListBoxControl
        Inherits ListBox
        Public Property Appearance As Object = New Bag
        Public Property ImageList As Object
        Protected Overrides Function CreateItemCollection() As ObjectCollection
            Return New ImageListBoxItemCollection(Me)
        End Function
        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
            Get
                Return DirectCast(MyBase.Items, ImageListBoxItemCollection)
            End Get
        End Property
    End Class

    ' The list's items; the image index given with an item is kept, not drawn.
    Public Class ImageListBoxItemCollection
        Inherits ListBox.ObjectCollection
        Public Sub New(owner As ListBox)
            MyBase.New(owner)
        End Sub
        Public Overloads Function Add(item As Object, imageIndex As Integer) As Integer
            Return Add(New ImageListBoxItem With {.Value = item, .ImageIndex = imageIndex})
        End Function
    End Class

    Public Class ImageListBoxItem
        Public Property Value As Object
        Public Property ImageIndex As Integer
        Public Overrides Function ToString() As String
            Return CStr(Value)
        End Function
    End Class

    Public Class SplitContainerControl
        Inherits SplitContainer
        Public Property Horizontal As Boolean
            Get
                Return Orientation = Orientation.Vertical
            End Get
            Set(value As Boolean)
                Orientation = If(value, Orientation.Vertical, Orientation.Horizontal)
            End Set
        End Property
        Public Property SplitterPosition As Integer
            Get
                Return SplitterDistance
            End Get
            Set(value As Integer)
                Try
                    SplitterDistance = value
                Catch ex As InvalidOperationException
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Stored only; the split container's own FixedPanel is left unset, so on resize neither
        ''' panel keeps its size as the DevExpress setting would make it.
        ''' </summary>
        Public Shadows Property FixedPanel As SplitFixedPanel
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Class EditorButton
        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Tag As Object
        Public Sub New()
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class RadioGroupItem
        Public Property Value As Object
        Public Property Description As String
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
    End Class

    Public Class ImageComboBoxItem
        Public Property Description As String
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1
        Public Sub New()
        End Sub
        Public Sub New(description As String, value As Object, Optional imageIndex As Integer = -1)
            Me.Description = description
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class LookUpColumnInfo
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Width As Integer
        Public Sub New(fieldName As String, caption As String, width As Integer)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
        End Sub
    End Class

    Public Class CheckedListBoxItem
        Public Property Value As Object
        Public Property Description As String
        Public Property CheckState As CheckState
        Public Sub New(value As Object, Optional description As String = Nothing, Optional state As CheckState = CheckState.Unchecked)
            Me.Value = value
            Me.Description = If(description, CStr(value))
            CheckState = state
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class
    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class ChangingEventArgs
        Inherits CancelEventArgs
        Public ReadOnly Property OldValue As Object
        Public Property NewValue As Object
        Public Sub New(oldValue As Object, newValue As Object)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
    End Class
    Public Delegate Sub ChangingEventHandler(sender As Object, e As ChangingEventArgs)

    Public Class ClosedEventArgs
        Inherits EventArgs
    End Class
    Public Delegate Sub ClosedEventHandler(sender As Object, e As ClosedEventArgs)

    ' Items of a combo box; when the combo box is on a form they are its list too.
    Public Class ComboBoxItemCollection
        Inherits Collection(Of Object)
        Friend Owner As ComboBox
        Public Sub AddRange(items As IEnumerable)
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As Object)
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing Then Owner.Items.Insert(index, item)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            If Owner IsNot Nothing Then Owner.Items.RemoveAt(index)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Owner IsNot Nothing Then Owner.Items.Clear()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As Object)
            MyBase.SetItem(index, item)
            If Owner IsNot Nothing Then Owner.Items(index) = item
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ' The settings of an editor; on a form it belongs to that editor (Owner), in a grid to a column.
    Public Class RepositoryItem
        Inherits Component
        Public Property Name As String
        Public Property Appearance As Object = New Bag
        Public Property AppearanceReadOnly As Object = New Bag
        Public Property AppearanceFocused As Object = New Bag
        Public Property AppearanceDisabled As Object = New Bag
        Public Property LookAndFeel As Object = New Bag
        Public Property [ReadOnly] As Boolean
        Public Property AutoHeight As Boolean = True
        Public Property BorderStyle As BorderStyles
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Friend Owner As Control
        Public Property Tag As Object
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        ''' <summary>
        ''' The mask settings are kept in a Bag and never applied, so any input is accepted, unlike
        ''' DevExpress, which restricts input by the mask.
        ''' </summary>
        Public Property Mask As Object = New Bag
        Public Property DisplayFormat As Object = New Bag
        Public Property EditFormat As Object = New Bag
        Public Property Caption As String
        Public Property MaxLength As Integer
            Get
                ' Without a TextBox owner, as for a grid column's editor, MaxLength reads 0 and a
                ' set value is dropped; DevExpress keeps the value on the repository item.
                Return If(TryCast(Owner, TextBox)?.MaxLength, 0)
            End Get
            Set(value As Integer)
                Dim t = TryCast(Owner, TextBox)
                ' 0 or less becomes a 32767-character cap here, whereas DevExpress treats 0 as no
                ' limit.
                If t IsNot Nothing Then t.MaxLength = If(value <= 0, 32767, value)
            End Set
        End Property
        Public Property PasswordChar As Char
            Get
                Return If(TryCast(Owner, TextBox)?.PasswordChar, ChrW(0))
            End Get
            Set(value As Char)
                Dim t = TryCast(Owner, TextBox)
                If t IsNot Nothing Then t.PasswordChar = value
            End Set
        End Property
        Public Shadows Property [ReadOnly] As Boolean
            Get
                Return MyBase.ReadOnly
            End Get
            Set(value As Boolean)
                MyBase.ReadOnly = value
                Dim t = TryCast(Owner, TextBox)
                If t IsNot Nothing Then t.ReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property Caption As String
            Get
                Return If(Owner?.Text, "")
            End Get
            Set(value As String)
                If Owner IsNot Nothing Then Owner.Text = value
            End Set
        End Property
        Friend Sub RaiseCheckedChanged(sender As Object)
            RaiseEvent CheckedChanged(sender, EventArgs.Empty)
            RaiseEvent CheckStateChanged(sender, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemTextEdit
        Private ReadOnly list As New ComboBoxItemCollection
        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                list.Owner = TryCast(Owner, ComboBox)
                Return list
            End Get
        End Property
        Public Property TextEditStyle As TextEditStyles
            Get
                Return If(TryCast(Owner, ComboBox)?.DropDownStyle = ComboBoxStyle.DropDownList, TextEditStyles.DisableTextEditor, TextEditStyles.Standard)
            End Get
            Set(value As TextEditStyles)
                Dim c = TryCast(Owner, ComboBox)
                If c IsNot Nothing Then c.DropDownStyle = If(value = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            End Set
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox
    End Class

    Public Class RepositoryItemCheckedComboBoxEdit
        Inherits RepositoryItemTextEdit
        Public ReadOnly Property Items As New CheckedItemCollection With {.Repository = Me}
    End Class

    Public Class CheckedItemCollection
        Inherits List(Of CheckedListBoxItem)
        Friend Repository As RepositoryItemCheckedComboBoxEdit
        ''' <summary>
        ''' Only Add and Clear are mirrored into the combo box's list; Remove, Insert or AddRange
        ''' change this list without changing what the combo box shows, whereas DevExpress keeps the
        ''' shown list in step with every change.
        ''' </summary>
        Public Overloads Sub Add(value As Object, Optional description As String = Nothing, Optional state As CheckState = CheckState.Unchecked, Optional enabled As Boolean = True)
            MyBase.Add(New CheckedListBoxItem(value, description, state))
            Dim c = TryCast(Repository?.Owner, ComboBox)
            If c IsNot Nothing Then c.Items.Add(Me(Count - 1))
        End Sub
        Public Overloads Sub Clear()
            MyBase.Clear()
            Dim c = TryCast(Repository?.Owner, ComboBox)
            If c IsNot Nothing Then c.Items.Clear()
        End Sub
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemTextEdit
        Public Property CalendarTimeProperties As Object = New Bag
        Public Property VistaEditTime As DefaultBoolean
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemTextEdit
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemTextEdit
        Public Property DataSource As Object
        Public Property DisplayMember As String
        Public Property ValueMember As String
        Public ReadOnly Property Columns As New List(Of LookUpColumnInfo)
    End Class

    Public Class RepositoryItemTreeListLookUpEdit
        Inherits RepositoryItemLookUpEdit
    End Class

    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItemCheckEdit
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem
        Public Property Maximum As Integer
            Get
                ' With no ProgressBar owner, as in a grid column, these throw, whereas DevExpress
                ' keeps Maximum, Minimum and Step on the repository item itself.
                Return DirectCast(Owner, ProgressBar).Maximum
            End Get
            Set(value As Integer)
                DirectCast(Owner, ProgressBar).Maximum = value
            End Set
        End Property
        Public Property Minimum As Integer
            Get
                Return DirectCast(Owner, ProgressBar).Minimum
            End Get
            Set(value As Integer)
                DirectCast(Owner, ProgressBar).Minimum = value
            End Set
        End Property
        Public Property [Step] As Integer
            Get
                Return DirectCast(Owner, ProgressBar).Step
            End Get
            Set(value As Integer)
                DirectCast(Owner, ProgressBar).Step = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New RadioItemCollection With {.Repository = Me}
    End Class

    Public Class RadioItemCollection
        Inherits List(Of RadioGroupItem)
        Friend Repository As RepositoryItemRadioGroup
        ''' <summary>
        ''' Only Add and AddRange rebuild the buttons; Clear, Remove or Insert on Items change the
        ''' list without updating the shown radio buttons, unlike DevExpress.
        ''' </summary>
        Public Overloads Sub AddRange(items As RadioGroupItem())
            MyBase.AddRange(items)
            TryCast(Repository.Owner, RadioGroup)?.Rebuild()
        End Sub
        Public Overloads Sub Add(item As RadioGroupItem)
            MyBase.Add(item)
            TryCast(Repository.Owner, RadioGroup)?.Rebuild()
        End Sub
    End Class
End Namespace
