' Stand-in for DevExpress.XtraEditors.Controls: editor buttons, item collections of the editors,
' their enums and event arguments, and the editors' Localizer. Written from the program's callers.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph
        Combo
        Ellipsis
        Delete
        OK
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Enum BorderStyles
        [Default]
        NoBorder
        Simple
    End Enum

    Public Enum CheckStyles
        Standard
        Radio
    End Enum

    Public Enum FilterButtonShowMode
        [Default]
        SmartTag
        Button
    End Enum

    Public Enum ExceptionMode
        DisplayError
        ThrowException
        NoAction
        Ignore
    End Enum

    ''' <summary>A collection that tells its owner when its items change and takes arrays.</summary>
    Public Class NotifyingCollection(Of T)
        Inherits Collection(Of T)

        Friend Event CollectionChanged As EventHandler

        Public Sub AddRange(ByVal items As T())
            For Each it As T In items
                Add(it)
            Next
        End Sub

        Friend Sub OnCollectionChanged()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            MyBase.SetItem(index, item)
            OnCollectionChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            OnCollectionChanged()
        End Sub
    End Class

    ''' <summary>A button shown at the right of a button editor.</summary>
    Public Class EditorButton
        Private _kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Private _enabled As Boolean = True
        Private _visible As Boolean = True
        Private _caption As String = ""
        Friend Collection As EditorButtonCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal kind As ButtonPredefines)
            _kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
            Get
                Return _kind
            End Get
            Set(ByVal value As ButtonPredefines)
                _kind = value : Changed()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value : Changed()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        ''' <summary>Position of the button in its editor's Buttons.</summary>
        Public ReadOnly Property Index As Integer
            Get
                If Collection Is Nothing Then Return -1
                Return Collection.IndexOf(Me)
            End Get
        End Property

        ''' <summary>The text the button shows for its kind.</summary>
        Friend ReadOnly Property GlyphText As String
            Get
                If _caption <> "" Then Return _caption
                Select Case _kind
                    Case ButtonPredefines.Combo : Return ChrW(&H25BE)
                    Case ButtonPredefines.Delete : Return "X"
                    Case ButtonPredefines.OK : Return "OK"
                    Case ButtonPredefines.Glyph : Return ""
                End Select
                Return "..."
            End Get
        End Property

        Private Sub Changed()
            If Collection IsNot Nothing Then Collection.OnCollectionChanged()
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits NotifyingCollection(Of EditorButton)

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As EditorButton)
            item.Collection = Me
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal button As EditorButton)
            Me.Button = button
        End Sub

        Public ReadOnly Property Button As EditorButton
    End Class

    Public Delegate Sub ButtonPressedEventHandler(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)

    ''' <summary>Items of a combo box editor.</summary>
    Public Class ComboBoxItemCollection
        Inherits NotifyingCollection(Of Object)
    End Class

    ''' <summary>An option of a radio group: its value and the text shown.</summary>
    Public Class RadioGroupItem
        Private _description As String = ""
        Friend Collection As RadioGroupItemCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            _description = description
        End Sub

        Public Property Value As Object

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(ByVal value As String)
                _description = value
                If Collection IsNot Nothing Then Collection.OnCollectionChanged()
            End Set
        End Property
    End Class

    Public Class RadioGroupItemCollection
        Inherits NotifyingCollection(Of RadioGroupItem)

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As RadioGroupItem)
            item.Collection = Me
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    ''' <summary>An entry of an image combo box: text, value and image index.</summary>
    Public Class ImageComboBoxItem
        Public Sub New()
        End Sub

        Public Sub New(ByVal description As String, ByVal value As Object, ByVal imageIndex As Integer)
            Me.Description = description
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub

        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageComboBoxItemCollection
        Inherits NotifyingCollection(Of ImageComboBoxItem)
    End Class

    ''' <summary>A column of a look-up editor's drop-down list.</summary>
    Public Class LookUpColumnInfo
        Public Sub New()
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer)
            Me.FieldName = fieldName
            Me.Caption = caption
            Me.Width = width
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal caption As String, ByVal width As Integer, ByVal formatType As FormatType, ByVal formatString As String, ByVal visible As Boolean, ByVal alignment As HorzAlignment)
            Me.New(fieldName, caption, width)
            Me.FormatType = formatType
            Me.FormatString = formatString
            Me.Visible = visible
            Me.Alignment = alignment
        End Sub

        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Width As Integer
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Public Property Visible As Boolean = True
        Public Property Alignment As HorzAlignment
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits NotifyingCollection(Of LookUpColumnInfo)

        ''' <summary>The column of a field (Nothing when there is none).</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As LookUpColumnInfo
            Get
                For Each c As LookUpColumnInfo In Me
                    If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ''' <summary>Raised when an editor's value does not pass validation.</summary>
    Public Class InvalidValueExceptionEventArgs
        Inherits EventArgs

        Public Sub New(ByVal errorText As String, ByVal value As Object)
            Me.ErrorText = errorText
            Me.Value = value
        End Sub

        Public Property ErrorText As String
        Public Property ExceptionMode As ExceptionMode = ExceptionMode.DisplayError
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub InvalidValueExceptionEventHandler(ByVal sender As Object, ByVal e As InvalidValueExceptionEventArgs)

    ''' <summary>The value an editor in a container (a grid) is about to store; handlers may change it.</summary>
    Public Class BaseContainerValidateEditorEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub

        Public Property Value As Object
        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
    End Class

    Public Delegate Sub BaseContainerValidateEditorEventHandler(ByVal sender As Object, ByVal e As BaseContainerValidateEditorEventArgs)

    ''' <summary>Texts the editors show. The ids the program names have their own members; others
    ''' are passed as numbers.</summary>
    Public Enum StringId
        OK = 1
        Cancel = 2
        DateEditToday = 3
        DateEditClear = 4
    End Enum

    ''' <summary>Supplies the editors' texts; set Active to a subclass to change them.</summary>
    Public Class Localizer
        Private Shared _active As Localizer

        Public Shared Property Active As Localizer
            Get
                If _active Is Nothing Then _active = New Localizer()
                Return _active
            End Get
            Set(ByVal value As Localizer)
                _active = value
            End Set
        End Property

        Public Overridable Function GetLocalizedString(ByVal id As StringId) As String
            Select Case id
                Case StringId.OK : Return "OK"
                Case StringId.Cancel : Return "Cancel"
                Case StringId.DateEditToday : Return "Today"
                Case StringId.DateEditClear : Return "Clear"
            End Select
            Return id.ToString()
        End Function
    End Class

End Namespace
