' Stand-in for DevExpress.XtraEditors.Repository: the settings objects of the editors
' (RepositoryItem*). A standalone editor keeps its settings in its Properties; grids and bars keep
' repository items and show them through editors made by CreateEditor. Written from the program's
' callers.
'
' For the hosts of the stand-in (grid cells, bar edit items):
'   - item.CreateEditor() returns a WinForms control (a BaseEdit) set up with the item's settings;
'     its EditValue/EditValueChanged are the value of the cell or bar item. The editor raises the
'     item's EditValueChanged (and ButtonClick, Click) with itself as sender.
'   - item.GetDisplayText(value) gives the text of a value (formats, look-up display members).
'   - item.ValidateValue(value) raises the item's Validating for a value a host is about to take
'     (sender: an editor made by CreateEditor that shows it); False when a handler cancels.
'   - editor.SetValueSilently(value) sets and shows a host's value without raising events.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Repository

    ''' <summary>The base of all editor settings.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Private _readOnly As Boolean
        Private _nullText As String = ""
        Private _borderStyle As BorderStyles = BorderStyles.Default
        Private ReadOnly _appearance As New AppearanceObject()
        Private ReadOnly _appearanceFocused As New AppearanceObject()
        Private ReadOnly _displayFormat As New FormatInfo()
        Private ReadOnly _editFormat As New FormatInfo()
        Private initCount As Integer

        Public Event EditValueChanged As EventHandler
        Public Event Click As EventHandler
        ''' <summary>Raised when an editor with these settings validates its value (sender: the editor).</summary>
        Public Event Validating As CancelEventHandler

        ''' <summary>Raised when a setting that changes how editors show the value changes.</summary>
        Friend Event PropertiesChanged As EventHandler

        Public Sub New()
            AddHandler _appearance.Changed, AddressOf AnyChanged
        End Sub

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(ByVal value As Boolean)
                _readOnly = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property NullText As String
            Get
                Return _nullText
            End Get
            Set(ByVal value As String)
                _nullText = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(ByVal value As BorderStyles)
                _borderStyle = value : OnPropertiesChanged()
            End Set
        End Property

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property AppearanceFocused As AppearanceObject
            Get
                Return _appearanceFocused
            End Get
        End Property

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _displayFormat
            End Get
        End Property

        Public ReadOnly Property EditFormat As FormatInfo
            Get
                Return _editFormat
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If initCount > 0 Then initCount -= 1
            OnPropertiesChanged()
        End Sub

        Friend Sub OnPropertiesChanged()
            If initCount = 0 Then RaiseEvent PropertiesChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub AnyChanged(ByVal sender As Object, ByVal e As EventArgs)
            OnPropertiesChanged()
        End Sub

        Friend Sub RaiseEditValueChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent EditValueChanged(sender, e)
        End Sub

        Friend Sub RaiseClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        Friend Sub RaiseValidating(ByVal sender As Object, ByVal e As CancelEventArgs)
            RaiseEvent Validating(sender, e)
        End Sub

        ''' <summary>Raises Validating for a value a host (grid cell) is about to take; False when refused.</summary>
        Friend Function ValidateValue(ByVal value As Object) As Boolean
            If ValidatingEvent Is Nothing Then Return True
            Using ed As BaseEdit = CreateEditor()
                ed.SetValueSilently(value)
                Dim e As New CancelEventArgs()
                RaiseEvent Validating(ed, e)
                Return Not e.Cancel
            End Using
        End Function

        ''' <summary>The text a value is shown as.</summary>
        Friend Overridable Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return _displayFormat.GetDisplayText(value)
        End Function

        ''' <summary>An editor control with these settings (for grid cells and bar items).</summary>
        Friend Overridable Function CreateEditor() As BaseEdit
            Return New TextEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemCollection
        Inherits NotifyingCollection(Of RepositoryItem)
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _maxLength As Integer
        Private _textEditStyle As TextEditStyles = TextEditStyles.Standard
        Private ReadOnly _mask As New MaskProperties()

        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(ByVal value As Integer)
                _maxLength = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(ByVal value As TextEditStyles)
                _textEditStyle = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property HideSelection As Boolean = True

        Public ReadOnly Property Mask As MaskProperties
            Get
                Return _mask
            End Get
        End Property

        Friend Overrides Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If DisplayFormat.FormatType = FormatType.None AndAlso _mask.EditMask <> "" Then Return _mask.Format(value)
            Return MyBase.GetDisplayText(value)
        End Function

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New TextEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Public Property AcceptsTab As Boolean

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New MemoEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private ReadOnly _buttons As New EditorButtonCollection()

        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            AddHandler _buttons.CollectionChanged, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return _buttons
            End Get
        End Property

        Friend Sub RaiseButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
            RaiseEvent ButtonClick(sender, e)
        End Sub

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New ButtonEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New HyperLinkEdit(Me)
        End Function
    End Class

    ''' <summary>Editors that open a drop-down.</summary>
    Public Class RepositoryItemPopupBase
        Inherits RepositoryItemButtonEdit

        Public Property DropDownRows As Integer = 7
        Public Property ShowPopupShadow As Boolean = True
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemPopupBase

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New MemoExEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Private ReadOnly _items As New ComboBoxItemCollection()

        Public Sub New()
            AddHandler _items.CollectionChanged, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New ComboBoxEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemPopupBase

        Private ReadOnly _items As New ImageComboBoxItemCollection()

        Public Sub New()
            AddHandler _items.CollectionChanged, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As ImageComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>An ImageCollection or ImageList with the items' images.</summary>
        Public Property SmallImages As Object

        ''' <summary>The item whose value equals the given one.</summary>
        Friend Function FindItem(ByVal value As Object) As ImageComboBoxItem
            For Each it As ImageComboBoxItem In _items
                If Object.Equals(it.Value, value) Then Return it
                If it.Value IsNot Nothing AndAlso value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso it.Value.ToString() = value.ToString() Then Return it
            Next
            Return Nothing
        End Function

        Friend Overrides Function GetDisplayText(ByVal value As Object) As String
            Dim it As ImageComboBoxItem = FindItem(value)
            If it IsNot Nothing Then Return it.Description
            Return MyBase.GetDisplayText(value)
        End Function

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New ImageComboBoxEdit(Me)
        End Function
    End Class

    ''' <summary>Editors whose value is a key of a row of DataSource, shown by DisplayMember.</summary>
    Public Class RepositoryItemLookUpEditBase
        Inherits RepositoryItemPopupBase

        Private _dataSource As Object
        Private _displayMember As String = ""
        Private _valueMember As String = ""

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(ByVal value As String)
                _displayMember = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(ByVal value As String)
                _valueMember = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default

        ''' <summary>The rows of DataSource as a list (Nothing when there is no source).</summary>
        Friend Function GetList() As System.Collections.IList
            If _dataSource Is Nothing Then Return Nothing
            Dim bm As New BindingSource(_dataSource, "")
            Return bm.List
        End Function

        ''' <summary>A field of a row of the source (a DataRowView or any object with properties).</summary>
        Friend Shared Function GetField(ByVal row As Object, ByVal field As String) As Object
            If row Is Nothing Then Return Nothing
            If field = "" Then Return row
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(field, True)
            If p Is Nothing Then Return Nothing
            Return p.GetValue(row)
        End Function

        ''' <summary>The row whose ValueMember equals the value.</summary>
        Friend Function FindRow(ByVal value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            Dim list = GetList()
            If list Is Nothing Then Return Nothing
            For Each row As Object In list
                Dim v = GetField(row, _valueMember)
                If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso (v.Equals(value) OrElse v.ToString() = value.ToString()) Then Return row
            Next
            Return Nothing
        End Function

        Friend Overrides Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            Dim row = FindRow(value)
            If row Is Nothing Then Return If(GetList() Is Nothing, value.ToString(), NullText)
            Dim d = GetField(row, If(_displayMember = "", _valueMember, _displayMember))
            If d Is Nothing OrElse IsDBNull(d) Then Return ""
            Return d.ToString()
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemLookUpEditBase

        Private ReadOnly _columns As New LookUpColumnInfoCollection()

        Public ReadOnly Property Columns As LookUpColumnInfoCollection
            Get
                Return _columns
            End Get
        End Property

        ''' <summary>Makes one column per field of the data source.</summary>
        Public Sub PopulateColumns()
            _columns.Clear()
            Dim list = GetList()
            If list Is Nothing Then Return
            Dim props As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(list)
            For Each p As PropertyDescriptor In props
                _columns.Add(New LookUpColumnInfo(p.Name, p.DisplayName, 0))
            Next
        End Sub

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New LookUpEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemGridLookUpEdit
        Inherits RepositoryItemLookUpEditBase

        Private ReadOnly _repositoryItems As New RepositoryItemCollection()

        ''' <summary>The grid view of the drop-down (only kept; the drop-down lists DisplayMember).</summary>
        Public Property View As Object

        Public ReadOnly Property RepositoryItems As RepositoryItemCollection
            Get
                Return _repositoryItems
            End Get
        End Property

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New LookUpEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemPopupBase

        ''' <summary>The panel shown as the drop-down.</summary>
        Public Property PopupControl As PopupContainerControl

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New PopupContainerEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemPopupBase

        Private ReadOnly _vistaTimeProperties As New RepositoryItemTimeEdit()

        Public ReadOnly Property VistaTimeProperties As RepositoryItemTimeEdit
            Get
                Return _vistaTimeProperties
            End Get
        End Property

        Friend Overrides Function GetDisplayText(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return NullText
            If TypeOf value Is Date AndAlso DisplayFormat.FormatType = FormatType.None Then
                Return CDate(value).ToString(If(Mask.EditMask = "", "d", Mask.EditMask))
            End If
            Return MyBase.GetDisplayText(value)
        End Function

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New DateEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit

        Friend Overrides Function GetDisplayText(ByVal value As Object) As String
            If TypeOf value Is Date AndAlso DisplayFormat.FormatType = FormatType.None Then
                Return CDate(value).ToString(If(Mask.EditMask = "", "T", Mask.EditMask))
            End If
            Return MyBase.GetDisplayText(value)
        End Function

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New TimeEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Public Property MinValue As Decimal
        Public Property MaxValue As Decimal
        Public Property IsFloatValue As Boolean = True

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New SpinEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemPopupBase

        Friend Overrides Function GetDisplayText(ByVal value As Object) As String
            If TypeOf value Is Color Then
                Dim c As Color = CType(value, Color)
                If c.IsEmpty Then Return ""
                Return If(c.IsNamedColor, c.Name, String.Format("{0}, {1}, {2}", c.R, c.G, c.B))
            End If
            Return MyBase.GetDisplayText(value)
        End Function

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New ColorEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = ""

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property CheckStyle As CheckStyles = CheckStyles.Standard

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New CheckEdit(Me)
        End Function
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Private ReadOnly _items As New RadioGroupItemCollection()
        Private _columns As Integer

        Public Sub New()
            AddHandler _items.CollectionChanged, Sub(s, e) OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As RadioGroupItemCollection
            Get
                Return _items
            End Get
        End Property

        ''' <summary>Number of columns of the buttons (0: all in one row).</summary>
        Public Property Columns As Integer
            Get
                Return _columns
            End Get
            Set(ByVal value As Integer)
                _columns = value : OnPropertiesChanged()
            End Set
        End Property

        Friend Overrides Function GetDisplayText(ByVal value As Object) As String
            For Each it As RadioGroupItem In _items
                If Object.Equals(it.Value, value) Then Return it.Description
            Next
            Return MyBase.GetDisplayText(value)
        End Function

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New RadioGroup(Me)
        End Function
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Private _minimum As Integer
        Private _maximum As Integer = 100
        Private _showTitle As Boolean

        Public Property Minimum As Integer
            Get
                Return _minimum
            End Get
            Set(ByVal value As Integer)
                _minimum = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(ByVal value As Integer)
                _maximum = value : OnPropertiesChanged()
            End Set
        End Property

        Public Property ShowTitle As Boolean
            Get
                Return _showTitle
            End Get
            Set(ByVal value As Boolean)
                _showTitle = value : OnPropertiesChanged()
            End Set
        End Property

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New ProgressBarControl(Me)
        End Function
    End Class

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem

        Public Property Minimum As Integer
        Public Property Maximum As Integer = 10

        Friend Overrides Function CreateEditor() As BaseEdit
            Return New TrackBarControl(Me)
        End Function
    End Class

End Namespace
