' Stand-in for DevExpress.XtraGrid: the grid control (a Windows Forms control hosting the
' DataGridView of its main view, and the views of its detail levels in tabs below it), level nodes,
' format conditions and summary items. Written from the program's callers; the views
' (GridViews.vb) do the work on the bound rows.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>The handle of "no row".</summary>
        Friend Const InvalidRowHandle As Integer = Integer.MinValue
        ''' <summary>The handle of the new-item row.</summary>
        Friend Const NewItemRowHandle As Integer = Integer.MinValue + 1

        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _mainView As BaseView
        Private _focusedView As BaseView
        Private ReadOnly _viewCollection As New NotifyingCollection(Of BaseView)()
        Private ReadOnly _repositoryItems As New RepositoryItemCollection()
        Private ReadOnly _levelTree As New GridLevelNode()
        Private ReadOnly _embeddedNavigator As New ControlNavigator()
        Private initCount As Integer
        Private detailTabs As TabControl
        Private ReadOnly detailViews As New List(Of ColumnView)

        Public Sub New()
            Size = New Size(400, 200)
        End Sub

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value : Rebind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(ByVal value As String)
                _dataMember = If(value, "") : Rebind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(ByVal value As BaseView)
                If _mainView Is value Then Return
                _mainView = value
                If value IsNot Nothing AndAlso value.GridControl IsNot Me Then value.GridControl = Me
                Rebind()
            End Set
        End Property

        Public ReadOnly Property ViewCollection As NotifyingCollection(Of BaseView)
            Get
                Return _viewCollection
            End Get
        End Property

        Public ReadOnly Property RepositoryItems As RepositoryItemCollection
            Get
                Return _repositoryItems
            End Get
        End Property

        ''' <summary>The root of the detail levels (its Nodes name the relations and their views).</summary>
        Public ReadOnly Property LevelTree As GridLevelNode
            Get
                Return _levelTree
            End Get
        End Property

        Public ReadOnly Property EmbeddedNavigator As ControlNavigator
            Get
                Return _embeddedNavigator
            End Get
        End Property

        ''' <summary>The view that last had the focus (the main view at first).</summary>
        Public ReadOnly Property FocusedView As BaseView
            Get
                If _focusedView IsNot Nothing Then Return _focusedView
                Return _mainView
            End Get
        End Property

        Friend Sub SetFocusedView(ByVal v As BaseView)
            _focusedView = v
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If initCount > 0 Then initCount -= 1
            Rebind()
        End Sub

        ''' <summary>Shows the main view bound to DataSource/DataMember, and the detail levels.</summary>
        Private Sub Rebind()
            If initCount > 0 Then Return
            Dim mv = TryCast(_mainView, ColumnView)
            SuspendLayout()
            Controls.Clear()
            For Each d In detailViews
                d.SetMaster(Nothing, Nothing)
            Next
            detailViews.Clear()
            detailTabs = Nothing
            If mv IsNot Nothing Then
                mv.SetDataSource(_dataSource, _dataMember)
                Controls.Add(mv.Host)
                mv.Host.Dock = DockStyle.Fill
                Dim table = mv.Table
                For Each node As GridLevelNode In _levelTree.Nodes
                    Dim dv = TryCast(node.LevelTemplate, ColumnView)
                    If dv Is Nothing OrElse table Is Nothing OrElse Not table.ChildRelations.Contains(node.RelationName) Then Continue For
                    If detailTabs Is Nothing Then
                        detailTabs = New TabControl() With {.Dock = DockStyle.Bottom, .Height = DetailHeight()}
                    End If
                    Dim page As New TabPage(If(dv.ViewCaption <> "", dv.ViewCaption, node.RelationName))
                    dv.Host.Dock = DockStyle.Fill
                    page.Controls.Add(dv.Host)
                    detailTabs.TabPages.Add(page)
                    dv.SetMaster(mv, table.ChildRelations(node.RelationName))
                    detailViews.Add(dv)
                Next
                If detailTabs IsNot Nothing Then
                    Controls.Add(detailTabs)
                    mv.Host.BringToFront()
                End If
            End If
            ResumeLayout()
        End Sub

        Private Function DetailHeight() As Integer
            Return Math.Max(Height * 2 \ 5, 80)
        End Function

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            If detailTabs IsNot Nothing Then detailTabs.Height = DetailHeight()
        End Sub

        ''' <summary>Called by the main view when its focused row changes: the details follow it.</summary>
        Friend Sub MasterRowChanged()
            For Each d In detailViews
                d.RefreshData()
            Next
        End Sub

        Friend Sub ForwardMouseUp(ByVal source As Control, ByVal e As MouseEventArgs)
            Dim pt = PointToClient(source.PointToScreen(e.Location))
            OnMouseUp(New MouseEventArgs(e.Button, e.Clicks, pt.X, pt.Y, e.Delta))
        End Sub

        Friend Sub ForwardClick(ByVal e As EventArgs)
            OnClick(e)
        End Sub
    End Class

    ''' <summary>The navigator bar of the grid (only its settings are kept).</summary>
    Public Class ControlNavigator
        Public Property Margin As Padding
    End Class

    ''' <summary>A detail level: the relation of the parent rows and the view showing its rows.</summary>
    Public Class GridLevelNode
        Private ReadOnly _nodes As New NotifyingCollection(Of GridLevelNode)()

        Public Property RelationName As String = ""
        Public Property LevelTemplate As BaseView

        Public ReadOnly Property Nodes As NotifyingCollection(Of GridLevelNode)
            Get
                Return _nodes
            End Get
        End Property
    End Class

    Public Enum FormatConditionEnum
        None
        Less
        Greater
    End Enum

    ''' <summary>An appearance given to the cells of Column whose value meets Condition.</summary>
    Public Class StyleFormatCondition
        Private ReadOnly _appearance As New DevExpress.Utils.AppearanceObject()

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
            Get
                Return _appearance
            End Get
        End Property

        Public Property Column As GridColumn
        Public Property Condition As FormatConditionEnum = FormatConditionEnum.None
        Public Property Value1 As Object
        Public Property Value2 As Object

        ''' <summary>Whether a cell value meets the condition.</summary>
        Friend Function Matches(ByVal value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) OrElse Value1 Is Nothing OrElse IsDBNull(Value1) Then Return False
            Dim c As Integer
            Try
                If IsNumeric(value) AndAlso IsNumeric(Value1) Then
                    c = CDec(value).CompareTo(CDec(Value1))
                ElseIf TypeOf value Is IComparable Then
                    c = DirectCast(value, IComparable).CompareTo(Convert.ChangeType(Value1, value.GetType()))
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
            Select Case Condition
                Case FormatConditionEnum.Less : Return c < 0
                Case FormatConditionEnum.Greater : Return c > 0
            End Select
            Return False
        End Function
    End Class

    Public Class StyleFormatConditionCollection
        Inherits NotifyingCollection(Of StyleFormatCondition)
    End Class

    ''' <summary>A summary: its kind, the field it is computed over, and how it is shown.</summary>
    Public MustInherit Class GridSummaryItem
        Private _summaryType As DevExpress.Data.SummaryItemType = DevExpress.Data.SummaryItemType.None
        Private _displayFormat As String = ""
        Private _fieldName As String = ""

        Public Property SummaryType As DevExpress.Data.SummaryItemType
            Get
                Return _summaryType
            End Get
            Set(ByVal value As DevExpress.Data.SummaryItemType)
                _summaryType = value : OnChanged()
            End Set
        End Property

        Public Property DisplayFormat As String
            Get
                Return _displayFormat
            End Get
            Set(ByVal value As String)
                _displayFormat = If(value, "") : OnChanged()
            End Set
        End Property

        ''' <summary>The field the summary is computed over.</summary>
        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(ByVal value As String)
                _fieldName = If(value, "") : OnChanged()
            End Set
        End Property

        Protected Overridable Sub OnChanged()
        End Sub
    End Class

    ''' <summary>The total summary of a column, shown in the view's footer.</summary>
    Public Class GridColumnSummaryItem
        Inherits GridSummaryItem

        Friend Column As GridColumn
        Friend CachedValue As Object
        Friend CachedVersion As Integer = -1

        ''' <summary>The summary over the rows the view shows (after filter).</summary>
        Public ReadOnly Property SummaryValue As Object
            Get
                If Column Is Nothing OrElse Column.View Is Nothing Then Return Nothing
                Return Column.View.GetSummaryValue(Me)
            End Get
        End Property

        ''' <summary>The footer text: the value through DisplayFormat.</summary>
        Friend Function GetDisplayText() As String
            If SummaryType = DevExpress.Data.SummaryItemType.None Then Return ""
            Dim v = SummaryValue
            If DisplayFormat = "" Then Return If(v Is Nothing OrElse IsDBNull(v), "", v.ToString())
            Try
                Return String.Format(DisplayFormat, v)
            Catch ex As FormatException
                Return DisplayFormat
            End Try
        End Function

        Protected Overrides Sub OnChanged()
            CachedVersion = -1
            If Column IsNot Nothing AndAlso Column.View IsNot Nothing Then Column.View.InvalidateFooter()
        End Sub
    End Class

    ''' <summary>A summary of each group of rows.</summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        Public Sub New()
        End Sub

        Public Sub New(ByVal summaryType As DevExpress.Data.SummaryItemType, ByVal fieldName As String, ByVal showInGroupColumnFooter As GridColumn, ByVal displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.ShowInGroupColumnFooter = showInGroupColumnFooter
            Me.DisplayFormat = displayFormat
        End Sub

        Public Property ShowInGroupColumnFooter As GridColumn
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits NotifyingCollection(Of GridSummaryItem)
    End Class

End Namespace
