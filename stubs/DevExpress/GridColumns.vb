' Stand-in for DevExpress.XtraGrid.Columns: the columns of a grid view (a field of the bound rows,
' or an unbound one filled by the view's CustomUnboundColumnData), their filters and options.
' Written from the program's callers; the view (GridViews.vb) shows and sorts/filters by them.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Inherits System.ComponentModel.Component

        Private _fieldName As String = ""
        Private _caption As String = ""
        Private _width As Integer = 75
        Private _columnEdit As RepositoryItem
        Private _filterInfo As ColumnFilterInfo
        Private _sortOrder As DevExpress.Data.ColumnSortOrder = DevExpress.Data.ColumnSortOrder.None
        Private ReadOnly _displayFormat As New FormatInfo()
        Private ReadOnly _appearanceHeader As New AppearanceObject()
        Private ReadOnly _appearanceCell As New AppearanceObject()
        Private ReadOnly _optionsColumn As New OptionsColumn(Me)
        Private ReadOnly _summaryItem As New GridColumnSummaryItem()
        ''' <summary>The view whose Columns hold this column.</summary>
        Friend View As ColumnView
        ''' <summary>Visible/VisibleIndex set before the column joined a view, or during its BeginInit.</summary>
        Friend PendingVisible As Boolean
        Friend PendingIndex As Integer = -1

        Public Sub New()
            _summaryItem.Column = Me
        End Sub

        Public Property Name As String = ""

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(ByVal value As String)
                _fieldName = If(value, "") : Changed()
            End Set
        End Property

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = If(value, "")
                If View IsNot Nothing Then View.ColumnCaptionChanged(Me)
            End Set
        End Property

        ''' <summary>Caption, or the field name split at its capitals when no caption is set.</summary>
        Friend Function GetCaption() As String
            If _caption <> "" Then Return _caption
            Dim sb As New System.Text.StringBuilder()
            For i = 0 To _fieldName.Length - 1
                Dim ch = _fieldName(i)
                If i > 0 AndAlso Char.IsUpper(ch) AndAlso Char.IsLower(_fieldName(i - 1)) Then sb.Append(" "c)
                sb.Append(ch)
            Next
            Return sb.ToString()
        End Function

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = Math.Max(value, 1)
                If View IsNot Nothing Then View.ColumnWidthSet(Me)
            End Set
        End Property

        Public Property MinWidth As Integer = 10

        Public Property Visible As Boolean
            Get
                If View Is Nothing Then Return PendingVisible
                Return View.IsColumnVisible(Me)
            End Get
            Set(ByVal value As Boolean)
                If View Is Nothing Then
                    PendingVisible = value
                Else
                    View.SetColumnVisible(Me, value)
                End If
            End Set
        End Property

        ''' <summary>Position among the visible columns (-1: hidden). Setting it inserts the column there.</summary>
        Public Property VisibleIndex As Integer
            Get
                If View Is Nothing Then Return If(PendingVisible, PendingIndex, -1)
                Return View.GetColumnVisibleIndex(Me)
            End Get
            Set(ByVal value As Integer)
                If View Is Nothing Then
                    PendingVisible = value >= 0 : PendingIndex = value
                Else
                    View.SetColumnVisibleIndex(Me, value)
                End If
            End Set
        End Property

        ''' <summary>Position in the view's Columns.</summary>
        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                If View Is Nothing Then Return -1
                Return View.Columns.IndexOf(Me)
            End Get
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(ByVal value As RepositoryItem)
                _columnEdit = value : Changed()
            End Set
        End Property

        Public Property UnboundType As DevExpress.Data.UnboundColumnType = DevExpress.Data.UnboundColumnType.Bound

        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _displayFormat
            End Get
        End Property

        Public ReadOnly Property AppearanceHeader As AppearanceObject
            Get
                Return _appearanceHeader
            End Get
        End Property

        Public ReadOnly Property AppearanceCell As AppearanceObject
            Get
                Return _appearanceCell
            End Get
        End Property

        Public ReadOnly Property OptionsColumn As OptionsColumn
            Get
                Return _optionsColumn
            End Get
        End Property

        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                Return _summaryItem
            End Get
        End Property

        Public Property SortOrder As DevExpress.Data.ColumnSortOrder
            Get
                Return _sortOrder
            End Get
            Set(ByVal value As DevExpress.Data.ColumnSortOrder)
                _sortOrder = value
                If View IsNot Nothing Then View.ColumnSortChanged(Me)
            End Set
        End Property

        ''' <summary>The filter of this column (an empty filter when none is set).</summary>
        Public Property FilterInfo As ColumnFilterInfo
            Get
                If _filterInfo Is Nothing Then Return New ColumnFilterInfo()
                Return _filterInfo
            End Get
            Set(ByVal value As ColumnFilterInfo)
                _filterInfo = value
                If View IsNot Nothing Then View.ApplyFilterAndSort(True)
            End Set
        End Property

        Public Sub ClearFilter()
            FilterInfo = Nothing
        End Sub

        Friend Sub Changed()
            If View IsNot Nothing Then View.ColumnsChanged()
        End Sub
    End Class

    ''' <summary>What a column may do in the view.</summary>
    Public Class OptionsColumn
        Private ReadOnly owner As GridColumn
        Private _allowEdit As Boolean = True
        Private _readOnly As Boolean
        Private _allowSize As Boolean = True
        Private _fixedWidth As Boolean

        Friend Sub New(ByVal owner As GridColumn)
            Me.owner = owner
        End Sub

        Public Property AllowEdit As Boolean
            Get
                Return _allowEdit
            End Get
            Set(ByVal value As Boolean)
                _allowEdit = value : owner.Changed()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(ByVal value As Boolean)
                _readOnly = value : owner.Changed()
            End Set
        End Property

        Public Property AllowSize As Boolean
            Get
                Return _allowSize
            End Get
            Set(ByVal value As Boolean)
                _allowSize = value : owner.Changed()
            End Set
        End Property

        Public Property FixedWidth As Boolean
            Get
                Return _fixedWidth
            End Get
            Set(ByVal value As Boolean)
                _fixedWidth = value : owner.Changed()
            End Set
        End Property

        Public Property AllowFocus As Boolean = True
        Public Property AllowGroup As DefaultBoolean = DefaultBoolean.Default
    End Class

    Public Class GridColumnCollection
        Inherits NotifyingCollection(Of GridColumn)

        Private ReadOnly owner As ColumnView

        Friend Sub New(ByVal owner As ColumnView)
            Me.owner = owner
        End Sub

        ''' <summary>The column with this field name (Nothing when there is none).</summary>
        Default Public Overloads ReadOnly Property Item(ByVal fieldName As String) As GridColumn
            Get
                For Each c As GridColumn In Me
                    If String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            MyBase.InsertItem(index, item)
            owner.ColumnAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim c = Me(index)
            MyBase.RemoveItem(index)
            owner.ColumnRemoved(c)
        End Sub
    End Class

    ''' <summary>A column filter: a condition in the syntax of DataView.RowFilter.</summary>
    Public Class ColumnFilterInfo
        Friend Sub New()
            FilterString = ""
        End Sub

        Public Sub New(ByVal filterString As String)
            Me.FilterString = If(filterString, "")
        End Sub

        ''' <summary>Rows whose column equals the value.</summary>
        Public Sub New(ByVal column As GridColumn, ByVal value As Object)
            FilterString = "[" & column.FieldName & "] = " & Literal(value)
        End Sub

        Public ReadOnly Property FilterString As String

        ''' <summary>A value written as a RowFilter literal.</summary>
        Friend Shared Function Literal(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return "NULL"
            If TypeOf value Is String Then Return "'" & CStr(value).Replace("'", "''") & "'"
            If TypeOf value Is Boolean Then Return If(CBool(value), "True", "False")
            If TypeOf value Is Date Then Return "#" & CDate(value).ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "#"
            If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(Nothing, Globalization.CultureInfo.InvariantCulture)
            Return "'" & value.ToString().Replace("'", "''") & "'"
        End Function
    End Class

End Namespace
