' Stand-in for DevExpress.XtraGrid.Views.Base (BaseView, ColumnView and the event arguments of the
' views). Written from the program's callers.
'
' A column view works on its own DataView over the table of its data source: row handles are the
' positions in that DataView after the column filters (RowFilter) and the column sort orders (Sort)
' are applied. The view shows the rows in a DataGridView bound to that DataView; cell texts
' (formats, look-ups), cell styles (RowCellStyle, format conditions), unbound columns and the
' footer's summaries come from the view's own calls, so what the code reads is what is shown.
' Grouping is not done: every row is a data row.
Imports System.ComponentModel
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _gridControl As GridControl
        Protected initCount As Integer

        Public Property Name As String = ""
        Public Property ViewCaption As String = ""

        ''' <summary>The grid control showing this view.</summary>
        Public Property GridControl As GridControl
            Get
                Return _gridControl
            End Get
            Set(ByVal value As GridControl)
                _gridControl = value
            End Set
        End Property

        ''' <summary>Whether the keyboard focus is in this view.</summary>
        Public ReadOnly Property IsFocusedView As Boolean
            Get
                Return _gridControl IsNot Nothing AndAlso _gridControl.ContainsFocus AndAlso _gridControl.FocusedView Is Me
            End Get
        End Property

        Public Event DoubleClick As EventHandler
        Public Event KeyDown As KeyEventHandler
        ''' <summary>Raised when columns, their order or widths, the sorting or the filter change.</summary>
        Public Event Layout As EventHandler

        Protected Sub OnDoubleClick(ByVal e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Protected Sub OnKeyDown(ByVal e As KeyEventArgs)
            RaiseEvent KeyDown(Me, e)
        End Sub

        Protected Sub OnLayout()
            If initCount = 0 Then RaiseEvent Layout(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            initCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If initCount > 0 Then initCount -= 1
            If initCount = 0 Then OnEndInit()
        End Sub

        Protected Overridable Sub OnEndInit()
        End Sub

        ''' <summary>Gives the keyboard focus to the view.</summary>
        Public Overridable Sub Focus()
        End Sub

        ''' <summary>Reads the rows again (filter, sort, summaries) and repaints.</summary>
        Public Overridable Sub RefreshData()
        End Sub
    End Class

    ''' <summary>A view of rows and columns: everything the code asks of a grid or card view.</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView

        Private ReadOnly _columns As GridColumnCollection
        Private ReadOnly visibleOrder As New List(Of GridColumn)
        Private ReadOnly sortColumns As New List(Of GridColumn)
        Private ReadOnly _activeFilter As ViewFilter
        Private ReadOnly _optionsBehavior As ViewOptionsBehavior
        Private ReadOnly _optionsFilter As New ViewOptionsFilter()
        Private ReadOnly _optionsCustomization As New ViewOptionsCustomization()
        Private ReadOnly _optionsSelection As ViewOptionsSelection
        Private ReadOnly _optionsPrint As New ViewOptionsPrint()

        ' data
        Private _table As DataTable
        Private dataView As DataView
        Private sourceFilter As String = ""
        Private sourceSort As String = ""
        Private watchedSource As BindingSource
        Private boundSource As Object
        Private boundMember As String = ""
        Private master As ColumnView
        Private masterRelation As DataRelation
        Private dataVersion As Integer

        ' focus
        Private _focusedHandle As Integer = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
        Private focusedRow As DataRow
        Private _focusedColumn As GridColumn
        Private _topRowIndex As Integer

        ' display
        Private _host As Panel
        Private dgv As ViewGrid
        Private choicesDropDown As ToolStripDropDown
        Private footer As FooterPanel
        Private filterLabel As Label
        Private syncing As Boolean
        Private gridSyncPending As Boolean
        Private clearCurrentRequested As Boolean
        Private columnsDirty As Boolean = True
        Private pendingEdit As DataRowView
        ' The row the new-item row added (StartNewRow) until it is stored or dropped: Mono's grid
        ' ends its edit when a value is refused, which puts it into the table early.
        Private startedRow As DataRow
        Private parseOverride As Object
        Private textRefused As Boolean
        Private parseOverrideCell As Point = New Point(-1, -1)
        Private popupEditor As DevExpress.XtraEditors.PopupContainerEdit
        Private columnMenu As ContextMenuStrip

        Public Sub New()
            _columns = New GridColumnCollection(Me)
            _activeFilter = New ViewFilter(Me)
            _optionsBehavior = New ViewOptionsBehavior(Me)
            _optionsSelection = New ViewOptionsSelection(Me)
        End Sub

        Public Event FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs)
        Public Event CustomUnboundColumnData(ByVal sender As Object, ByVal e As CustomColumnDataEventArgs)
        Public Event RowUpdated(ByVal sender As Object, ByVal e As RowObjectEventArgs)
        Public Event ValidateRow(ByVal sender As Object, ByVal e As ValidateRowEventArgs)
        Public Event ValidatingEditor As BaseContainerValidateEditorEventHandler
        Public Event InvalidValueException As InvalidValueExceptionEventHandler
        ''' <summary>Raised when the new-item row becomes a row of the data (its defaults are set here).</summary>
        Public Event InitNewRow(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs)

#Region "Columns"
        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return _columns
            End Get
        End Property

        ''' <summary>The visible columns in their order.</summary>
        Friend ReadOnly Property VisibleColumns As List(Of GridColumn)
            Get
                Return New List(Of GridColumn)(visibleOrder)
            End Get
        End Property

        Friend Sub ColumnAdded(ByVal c As GridColumn)
            c.View = Me
            If c.PendingVisible AndAlso Not visibleOrder.Contains(c) Then
                If initCount > 0 OrElse c.PendingIndex < 0 Then
                    visibleOrder.Add(c)
                Else
                    visibleOrder.Insert(Math.Min(c.PendingIndex, visibleOrder.Count), c)
                End If
            End If
            If c.SortOrder <> DevExpress.Data.ColumnSortOrder.None Then sortColumns.Add(c)
            ColumnsChanged()
        End Sub

        Friend Sub ColumnRemoved(ByVal c As GridColumn)
            visibleOrder.Remove(c)
            sortColumns.Remove(c)
            c.View = Nothing
            ColumnsChanged()
        End Sub

        Friend Function IsColumnVisible(ByVal c As GridColumn) As Boolean
            If initCount > 0 Then Return c.PendingVisible
            Return visibleOrder.Contains(c)
        End Function

        Friend Function GetColumnVisibleIndex(ByVal c As GridColumn) As Integer
            If initCount > 0 Then Return If(c.PendingVisible, c.PendingIndex, -1)
            Return visibleOrder.IndexOf(c)
        End Function

        Friend Sub SetColumnVisible(ByVal c As GridColumn, ByVal value As Boolean)
            If initCount > 0 Then
                c.PendingVisible = value
                If Not value Then c.PendingIndex = -1
            ElseIf value Then
                If Not visibleOrder.Contains(c) Then visibleOrder.Add(c)
            Else
                visibleOrder.Remove(c)
            End If
            ColumnsChanged()
        End Sub

        Friend Sub SetColumnVisibleIndex(ByVal c As GridColumn, ByVal value As Integer)
            If initCount > 0 Then
                c.PendingVisible = value >= 0 : c.PendingIndex = value
            Else
                visibleOrder.Remove(c)
                If value >= 0 Then visibleOrder.Insert(Math.Min(value, visibleOrder.Count), c)
            End If
            ColumnsChanged()
        End Sub

        Protected Overrides Sub OnEndInit()
            ' Visible columns take the order of the VisibleIndex values set while initializing.
            Dim shown = _columns.Where(Function(c) c.PendingVisible).ToList()
            Dim ordered = shown.Select(Function(c, i) New With {.Col = c, .Key = If(c.PendingIndex < 0, Integer.MaxValue, c.PendingIndex), .Pos = i}).
                OrderBy(Function(x) x.Key).ThenBy(Function(x) x.Pos).Select(Function(x) x.Col).ToList()
            visibleOrder.Clear()
            visibleOrder.AddRange(ordered)
            ColumnsChanged()
        End Sub

        Friend Sub ColumnsChanged()
            columnsDirty = True
            If initCount > 0 Then Return
            ScheduleColumnRebuild()
            OnLayout()
        End Sub

        Friend Sub ColumnCaptionChanged(ByVal c As GridColumn)
            Dim gc = FindGridColumn(c)
            If gc IsNot Nothing Then gc.HeaderText = c.GetCaption()
        End Sub

        Friend Sub ColumnWidthSet(ByVal c As GridColumn)
            Dim gc = FindGridColumn(c)
            If gc IsNot Nothing Then
                syncing = True
                Try
                    gc.Width = Math.Max(c.Width, gc.MinimumWidth)
                    gc.FillWeight = Math.Max(c.Width, 1)
                Finally
                    syncing = False
                End Try
            End If
            InvalidateFooter()
        End Sub

        Friend Sub ColumnSortChanged(ByVal c As GridColumn)
            If c.SortOrder = DevExpress.Data.ColumnSortOrder.None Then
                sortColumns.Remove(c)
            ElseIf Not sortColumns.Contains(c) Then
                sortColumns.Add(c)
            End If
            ApplyFilterAndSort(True)
        End Sub

        Public Property FocusedColumn As GridColumn
            Get
                If _focusedColumn IsNot Nothing AndAlso visibleOrder.Contains(_focusedColumn) Then Return _focusedColumn
                If visibleOrder.Count > 0 Then Return visibleOrder(0)
                Return Nothing
            End Get
            Set(ByVal value As GridColumn)
                _focusedColumn = value
                ScheduleGridSync()
            End Set
        End Property

        Private Function ResolveColumn(ByVal column As Object) As GridColumn
            If TypeOf column Is GridColumn Then Return DirectCast(column, GridColumn)
            If TypeOf column Is String Then Return _columns(CStr(column))
            Return Nothing
        End Function

        ''' <summary>Whether the column takes its values from CustomUnboundColumnData.</summary>
        Private Function IsUnbound(ByVal c As GridColumn) As Boolean
            If c.UnboundType <> DevExpress.Data.UnboundColumnType.Bound Then Return True
            Return _table Is Nothing OrElse Not _table.Columns.Contains(c.FieldName)
        End Function
#End Region

#Region "Data source"
        ''' <summary>The table whose rows the view shows.</summary>
        Friend ReadOnly Property Table As DataTable
            Get
                Return _table
            End Get
        End Property

        ''' <summary>Binds the view to a data source (DataSet + member, DataTable, DataView, BindingSource).</summary>
        Friend Sub SetDataSource(ByVal source As Object, ByVal member As String)
            boundSource = source : boundMember = If(member, "")
            If watchedSource IsNot Nothing Then
                RemoveHandler watchedSource.ListChanged, AddressOf Source_ListChanged
                RemoveHandler watchedSource.DataSourceChanged, AddressOf Source_Changed
                RemoveHandler watchedSource.DataMemberChanged, AddressOf Source_Changed
                watchedSource = Nothing
            End If
            Dim bs = TryCast(source, BindingSource)
            If bs IsNot Nothing Then
                watchedSource = bs
                AddHandler bs.ListChanged, AddressOf Source_ListChanged
                AddHandler bs.DataSourceChanged, AddressOf Source_Changed
                AddHandler bs.DataMemberChanged, AddressOf Source_Changed
            End If
            BindTable(ResolveTable(source, boundMember))
        End Sub

        Private Function ResolveTable(ByVal source As Object, ByVal member As String) As DataTable
            sourceFilter = "" : sourceSort = ""
            If TypeOf source Is BindingSource Then
                Dim bs = DirectCast(source, BindingSource)
                Dim dv = TryCast(bs.List, DataView)
                If dv IsNot Nothing Then
                    sourceFilter = If(dv.RowFilter, "") : sourceSort = If(dv.Sort, "")
                    Return dv.Table
                End If
                Return Nothing
            End If
            If TypeOf source Is DataSet Then
                Dim ds = DirectCast(source, DataSet)
                If member <> "" AndAlso ds.Tables.Contains(member) Then Return ds.Tables(member)
                If member = "" AndAlso ds.Tables.Count > 0 Then Return ds.Tables(0)
                Return Nothing
            End If
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable)
            If TypeOf source Is DataView Then
                Dim dv = DirectCast(source, DataView)
                sourceFilter = If(dv.RowFilter, "") : sourceSort = If(dv.Sort, "")
                Return dv.Table
            End If
            Return Nothing
        End Function

        Private Sub Source_Changed(ByVal sender As Object, ByVal e As EventArgs)
            BindTable(ResolveTable(boundSource, boundMember))
        End Sub

        Private Sub Source_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If e.ListChangedType <> ListChangedType.Reset Then Return
            Dim t = ResolveTable(boundSource, boundMember)
            If t IsNot _table Then
                BindTable(t)
            Else
                ApplyFilterAndSort(True)
            End If
        End Sub

        ''' <summary>Shows the rows of a detail relation of the master view's focused row.</summary>
        Friend Sub SetMaster(ByVal masterView As ColumnView, ByVal relation As DataRelation)
            master = masterView : masterRelation = relation
            If relation IsNot Nothing Then BindTable(relation.ChildTable)
        End Sub

        Private Sub BindTable(ByVal t As DataTable)
            If dataView IsNot Nothing Then RemoveHandler dataView.ListChanged, AddressOf DataView_ListChanged
            _table = t
            dataView = If(t Is Nothing, Nothing, New DataView(t))
            If _columns.Count = 0 AndAlso t IsNot Nothing Then
                For Each dc As DataColumn In t.Columns
                    _columns.Add(New GridColumn() With {.FieldName = dc.ColumnName, .Name = "col" & dc.ColumnName, .Visible = True})
                Next
            End If
            If dataView IsNot Nothing Then
                ApplyFilterAndSort(False)
                AddHandler dataView.ListChanged, AddressOf DataView_ListChanged
            End If
            dataVersion += 1
            focusedRow = Nothing
            SetFocus(If(DataRowCount > 0, 0, Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle))
            columnsDirty = True
            If dgv IsNot Nothing Then
                syncing = True
                Try
                    dgv.DataSource = dataView
                Finally
                    syncing = False
                End Try
                ScheduleColumnRebuild()
            End If
            UpdatePanels()
        End Sub

        ''' <summary>The filter of the rows: source filter, master row, column filters.</summary>
        Friend ReadOnly Property ActiveFilterText As String
            Get
                Dim parts As New List(Of String)
                For Each c As GridColumn In _columns
                    If c.FilterInfo.FilterString <> "" Then parts.Add("(" & c.FilterInfo.FilterString & ")")
                Next
                Return String.Join(" AND ", parts)
            End Get
        End Property

        Private Function MasterFilter() As String
            If master Is Nothing OrElse masterRelation Is Nothing Then Return ""
            Dim parentRow = master.FocusedDataRow
            If parentRow Is Nothing Then Return "1 = 0"
            Dim parts As New List(Of String)
            For i = 0 To masterRelation.ChildColumns.Length - 1
                parts.Add("[" & masterRelation.ChildColumns(i).ColumnName & "] = " & ColumnFilterInfo.Literal(parentRow(masterRelation.ParentColumns(i))))
            Next
            Return String.Join(" AND ", parts)
        End Function

        Friend Sub ApplyFilterAndSort(ByVal raiseLayout As Boolean)
            If dataView Is Nothing Then
                UpdatePanels()
                If raiseLayout Then OnLayout()
                Return
            End If
            Dim fixedParts As New List(Of String)
            If sourceFilter <> "" Then fixedParts.Add("(" & sourceFilter & ")")
            Dim mf = MasterFilter()
            If mf <> "" Then fixedParts.Add("(" & mf & ")")
            Dim all As New List(Of String)(fixedParts)
            Dim cf = ActiveFilterText
            If cf <> "" Then all.Add(cf)
            Dim sorts As New List(Of String)
            For Each c In sortColumns
                If c.SortOrder <> DevExpress.Data.ColumnSortOrder.None AndAlso _table.Columns.Contains(c.FieldName) Then
                    sorts.Add("[" & c.FieldName & "]" & If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, " DESC", " ASC"))
                End If
            Next
            Dim sortText = If(sorts.Count > 0, String.Join(", ", sorts), sourceSort)
            BeginDataChange()
            Try
                dataView.RowFilter = String.Join(" AND ", all)
            Catch ex As Exception
                ' A filter naming a field the table does not have leaves only the fixed filters.
                dataView.RowFilter = String.Join(" AND ", fixedParts)
            End Try
            Try
                If dataView.Sort <> sortText Then dataView.Sort = sortText
            Catch ex As Exception
                dataView.Sort = ""
            End Try
            dataVersion += 1
            ResyncFocus(True)
            UpdateSortGlyphs()
            UpdatePanels()
            If raiseLayout Then OnLayout()
        End Sub

        Private Sub DataView_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If e.ListChangedType <> ListChangedType.ItemChanged Then BeginDataChange()
            If e.ListChangedType = ListChangedType.ItemAdded AndAlso master IsNot Nothing AndAlso masterRelation IsNot Nothing Then
                ' A row added in a detail view belongs to the master's focused row.
                Dim parentRow = master.FocusedDataRow
                If parentRow IsNot Nothing AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < dataView.Count AndAlso dataView(e.NewIndex).IsNew Then
                    Dim drv = dataView(e.NewIndex)
                    For i = 0 To masterRelation.ChildColumns.Length - 1
                        If IsDBNull(drv(masterRelation.ChildColumns(i).ColumnName)) Then drv(masterRelation.ChildColumns(i).ColumnName) = parentRow(masterRelation.ParentColumns(i))
                    Next
                End If
            End If
            If _optionsBehavior.AutoUpdateTotalSummary Then dataVersion += 1
            ResyncFocus(e.ListChangedType = ListChangedType.Reset)
            ' A row the grid's new-item row just added is the focused one.
            If e.ListChangedType = ListChangedType.ItemAdded AndAlso IsDataRow(e.NewIndex) AndAlso dataView(e.NewIndex).IsNew Then
                SetFocus(e.NewIndex)
                RaiseEvent InitNewRow(Me, New DevExpress.XtraGrid.Views.Grid.InitNewRowEventArgs(e.NewIndex))
            ElseIf e.ListChangedType = ListChangedType.ItemAdded AndAlso IsDataRow(e.NewIndex) AndAlso dataView(e.NewIndex).Row Is startedRow AndAlso dgv IsNot Nothing AndAlso dgv.IsHandleCreated Then
                ' A refused value put the started row into the table: Mono's grid shows it once more
                ' at its end, hidden until the row is stored or dropped (RestoreNewItemRow).
                dgv.BeginInvoke(Sub() If dgv.Rows.Count > dataView.Count Then dgv.Rows(dgv.Rows.Count - 1).Visible = False)
            End If
            InvalidateFooter()
        End Sub

        ''' <summary>After the rows changed: the focus stays on the same data row where it still shows.</summary>
        Private Sub ResyncFocus(ByVal reset As Boolean)
            Dim n = DataRowCount
            Dim newHandle As Integer = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
            If focusedRow IsNot Nothing AndAlso focusedRow.RowState <> DataRowState.Deleted AndAlso focusedRow.RowState <> DataRowState.Detached Then
                If _focusedHandle >= 0 AndAlso _focusedHandle < n AndAlso dataView(_focusedHandle).Row Is focusedRow Then
                    newHandle = _focusedHandle
                Else
                    For i = 0 To n - 1
                        If dataView(i).Row Is focusedRow Then newHandle = i : Exit For
                    Next
                End If
            End If
            If newHandle = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle AndAlso n > 0 AndAlso (focusedRow IsNot Nothing OrElse _focusedHandle >= 0 OrElse reset) Then
                newHandle = Math.Max(0, Math.Min(If(_focusedHandle >= 0, _focusedHandle, 0), n - 1))
            End If
            If newHandle = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle AndAlso _focusedHandle < 0 AndAlso Not reset Then newHandle = _focusedHandle
            SetFocus(newHandle)
        End Sub

        ''' <summary>The master view's focused row as a DataRow.</summary>
        Friend ReadOnly Property FocusedDataRow As DataRow
            Get
                Return focusedRow
            End Get
        End Property

        Public Overrides Sub Focus()
            If GridControl IsNot Nothing Then GridControl.SetFocusedView(Me)
            If dgv IsNot Nothing AndAlso dgv.CanFocus Then dgv.Focus()
        End Sub

        Public Overrides Sub RefreshData()
            If dataView Is Nothing Then Return
            ApplyFilterAndSort(False)
            If dgv IsNot Nothing Then dgv.Invalidate()
        End Sub
#End Region

#Region "Rows"
        Public ReadOnly Property DataRowCount As Integer
            Get
                If dataView Is Nothing Then Return 0
                Return dataView.Count
            End Get
        End Property

        ''' <summary>Rows shown (all are data rows: the view does no grouping).</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return DataRowCount
            End Get
        End Property

        Public Function IsGroupRow(ByVal rowHandle As Integer) As Boolean
            Return False
        End Function

        Public Function GetVisibleRowHandle(ByVal rowVisibleIndex As Integer) As Integer
            If rowVisibleIndex < 0 OrElse rowVisibleIndex >= RowCount Then Return Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
            Return rowVisibleIndex
        End Function

        Private Function IsDataRow(ByVal rowHandle As Integer) As Boolean
            Return dataView IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < dataView.Count
        End Function

        Public Property FocusedRowHandle As Integer
            Get
                Return _focusedHandle
            End Get
            Set(ByVal value As Integer)
                If value >= DataRowCount AndAlso DataRowCount > 0 Then value = DataRowCount - 1
                If value >= DataRowCount Then value = Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle
                SetFocus(value)
                clearCurrentRequested = value < 0
                ScheduleGridSync()
            End Set
        End Property

        Private Sub SetFocus(ByVal handle As Integer)
            Dim oldRow = focusedRow, oldHandle = _focusedHandle
            _focusedHandle = handle
            focusedRow = If(IsDataRow(handle), dataView(handle).Row, Nothing)
            If oldRow IsNot focusedRow OrElse (focusedRow Is Nothing AndAlso oldHandle <> handle) Then
                RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs())
                If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then GridControl.MasterRowChanged()
            End If
        End Sub

        Public Property TopRowIndex As Integer
            Get
                If dgv IsNot Nothing AndAlso dgv.IsHandleCreated AndAlso dgv.Rows.Count > 0 AndAlso dgv.FirstDisplayedScrollingRowIndex >= 0 Then Return dgv.FirstDisplayedScrollingRowIndex
                Return _topRowIndex
            End Get
            Set(ByVal value As Integer)
                _topRowIndex = Math.Max(0, value)
                If dgv IsNot Nothing AndAlso _topRowIndex < dgv.Rows.Count Then
                    Try
                        dgv.FirstDisplayedScrollingRowIndex = _topRowIndex
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Set
        End Property

        Public Sub MoveLast()
            If DataRowCount > 0 Then FocusedRowHandle = DataRowCount - 1
        End Sub

        Public ReadOnly Property IsEditing As Boolean
            Get
                Return dgv IsNot Nothing AndAlso dgv.IsCurrentCellInEditMode
            End Get
        End Property

        ''' <summary>Deletes a row. An open cell editor is closed without storing its text first (the
        ''' text would go into the row that takes the deleted one's place); the new-item row shows again.</summary>
        Public Sub DeleteRow(ByVal rowHandle As Integer)
            If Not IsDataRow(rowHandle) Then Return
            If dgv IsNot Nothing AndAlso dgv.IsCurrentCellInEditMode Then dgv.CancelEdit()
            If dataView(rowHandle) Is pendingEdit Then pendingEdit = Nothing
            dataView(rowHandle).Delete()
            RestoreNewItemRow()
        End Sub

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn) As Object
            If column Is Nothing OrElse Not IsDataRow(rowHandle) Then Return Nothing
            If IsUnbound(column) Then
                Dim e As New CustomColumnDataEventArgs(column, rowHandle, True, Nothing)
                RaiseEvent CustomUnboundColumnData(Me, e)
                Return e.Value
            End If
            Return dataView(rowHandle).Row(column.FieldName)
        End Function

        Public Function GetRowCellValue(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Return GetRowCellValue(rowHandle, ResolveColumn(fieldName))
        End Function

        Public Sub SetRowCellValue(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal value As Object)
            If column Is Nothing OrElse Not IsDataRow(rowHandle) Then Return
            If IsUnbound(column) Then
                RaiseEvent CustomUnboundColumnData(Me, New CustomColumnDataEventArgs(column, rowHandle, False, value))
                Return
            End If
            dataView(rowHandle).Row(column.FieldName) = If(value Is Nothing, DBNull.Value, value)
        End Sub

        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal column As GridColumn) As String
            If column Is Nothing Then Return ""
            Return GetDisplayText(column, GetRowCellValue(rowHandle, column))
        End Function

        Public Function GetRowCellDisplayText(ByVal rowHandle As Integer, ByVal fieldName As String) As String
            Return GetRowCellDisplayText(rowHandle, ResolveColumn(fieldName))
        End Function

        Public Function GetFocusedRowCellValue(ByVal column As GridColumn) As Object
            Return GetRowCellValue(_focusedHandle, column)
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return GetRowCellValue(_focusedHandle, ResolveColumn(fieldName))
        End Function

        Public Function GetFocusedDisplayText() As String
            Return GetRowCellDisplayText(_focusedHandle, FocusedColumn)
        End Function

        ''' <summary>The text a value shows in a column: look-up text, column format, editor format.</summary>
        Friend Function GetDisplayText(ByVal column As GridColumn, ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then
                If column.ColumnEdit IsNot Nothing Then Return column.ColumnEdit.GetDisplayText(value)
                Return ""
            End If
            Dim item = column.ColumnEdit
            If item IsNot Nothing AndAlso (TypeOf item Is RepositoryItemLookUpEditBase OrElse TypeOf item Is RepositoryItemImageComboBox OrElse TypeOf item Is RepositoryItemRadioGroup) Then
                Return item.GetDisplayText(value)
            End If
            If column.DisplayFormat.FormatType <> FormatType.None AndAlso column.DisplayFormat.FormatString <> "" Then Return column.DisplayFormat.GetDisplayText(value)
            If item IsNot Nothing Then Return item.GetDisplayText(value)
            If TypeOf value Is Date Then Return CDate(value).ToString(If(CDate(value).TimeOfDay = TimeSpan.Zero, "d", "g"))
            Return value.ToString()
        End Function
#End Region

#Region "Filter and sort"
        Public ReadOnly Property ActiveFilter As ViewFilter
            Get
                Return _activeFilter
            End Get
        End Property

        Public Sub ClearColumnsFilter()
            For Each c As GridColumn In _columns
                c.ClearFilter()
            Next
        End Sub

        Public Sub ClearSorting()
            For Each c In sortColumns.ToList()
                c.SortOrder = DevExpress.Data.ColumnSortOrder.None
            Next
        End Sub
#End Region

#Region "Summaries"
        ''' <summary>A total summary over the rows shown, computed when the rows changed since last time.</summary>
        Friend Function GetSummaryValue(ByVal item As GridColumnSummaryItem) As Object
            If item.CachedVersion = dataVersion Then Return item.CachedValue
            item.CachedVersion = dataVersion
            item.CachedValue = Nothing
            Dim col = If(item.FieldName <> "" AndAlso _columns(item.FieldName) IsNot Nothing, _columns(item.FieldName), item.Column)
            Dim n = DataRowCount
            Select Case item.SummaryType
                Case DevExpress.Data.SummaryItemType.Count
                    item.CachedValue = n
                Case DevExpress.Data.SummaryItemType.Sum, DevExpress.Data.SummaryItemType.Average
                    Dim sum As Decimal = 0, cnt As Integer = 0
                    For h = 0 To n - 1
                        Dim v = GetRowCellValue(h, col)
                        If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v) Then
                            Try
                                sum += CDec(v) : cnt += 1
                            Catch ex As OverflowException
                            End Try
                        End If
                    Next
                    If item.SummaryType = DevExpress.Data.SummaryItemType.Sum Then
                        item.CachedValue = sum
                    ElseIf cnt > 0 Then
                        item.CachedValue = sum / cnt
                    End If
                Case DevExpress.Data.SummaryItemType.Min, DevExpress.Data.SummaryItemType.Max
                    Dim best As Object = Nothing
                    For h = 0 To n - 1
                        Dim v = GetRowCellValue(h, col)
                        If v Is Nothing OrElse IsDBNull(v) OrElse Not TypeOf v Is IComparable Then Continue For
                        If best Is Nothing Then
                            best = v
                        Else
                            Dim c = DirectCast(v, IComparable).CompareTo(best)
                            If (c < 0 AndAlso item.SummaryType = DevExpress.Data.SummaryItemType.Min) OrElse (c > 0 AndAlso item.SummaryType = DevExpress.Data.SummaryItemType.Max) Then best = v
                        End If
                    Next
                    item.CachedValue = best
                Case DevExpress.Data.SummaryItemType.Custom
                    Dim e As New DevExpress.Data.CustomSummaryEventArgs(DevExpress.Data.CustomSummaryProcess.Start, Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle, 0, False, Nothing)
                    OnCustomSummary(e)
                    For h = 0 To n - 1
                        e = New DevExpress.Data.CustomSummaryEventArgs(DevExpress.Data.CustomSummaryProcess.Calculate, h, 0, False, e.TotalValue)
                        OnCustomSummary(e)
                    Next
                    e = New DevExpress.Data.CustomSummaryEventArgs(DevExpress.Data.CustomSummaryProcess.Finalize, Global.DevExpress.XtraGrid.GridControl.InvalidRowHandle, 0, False, e.TotalValue)
                    OnCustomSummary(e)
                    item.CachedValue = e.TotalValue
            End Select
            Return item.CachedValue
        End Function

        Friend Overridable Sub OnCustomSummary(ByVal e As DevExpress.Data.CustomSummaryEventArgs)
        End Sub

        Friend Sub SummariesChanged()
            dataVersion += 1
            InvalidateFooter()
        End Sub
#End Region

#Region "Options and hooks for the grid view"
        Public ReadOnly Property OptionsBehavior As ViewOptionsBehavior
            Get
                Return _optionsBehavior
            End Get
        End Property

        Public ReadOnly Property OptionsFilter As ViewOptionsFilter
            Get
                Return _optionsFilter
            End Get
        End Property

        Public ReadOnly Property OptionsCustomization As ViewOptionsCustomization
            Get
                Return _optionsCustomization
            End Get
        End Property

        Public ReadOnly Property OptionsSelection As ViewOptionsSelection
            Get
                Return _optionsSelection
            End Get
        End Property

        Public ReadOnly Property OptionsPrint As ViewOptionsPrint
            Get
                Return _optionsPrint
            End Get
        End Property

        Friend Overridable ReadOnly Property ShowFooter As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overridable ReadOnly Property AllowNewRows As Boolean
            Get
                Return False
            End Get
        End Property

        Friend Overridable ReadOnly Property ColumnAutoWidth As Boolean
            Get
                Return True
            End Get
        End Property

        Friend Overridable ReadOnly Property FilterPanelMode As ShowFilterPanelMode
            Get
                Return ShowFilterPanelMode.Default
            End Get
        End Property

        Friend Overridable ReadOnly Property HeaderAppearance As AppearanceObject
            Get
                Return Nothing
            End Get
        End Property

        Friend Overridable ReadOnly Property FooterAppearance As AppearanceObject
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>The appearance of a cell: format conditions and RowCellStyle (grid views).</summary>
        Friend Overridable Sub StyleCell(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal appearance As AppearanceObject)
        End Sub

        ''' <summary>Applies changed options to the grid showing the view.</summary>
        Friend Sub OptionsChanged()
            columnsDirty = True
            If initCount = 0 Then ScheduleColumnRebuild()
            UpdatePanels()
        End Sub
#End Region

#Region "Best fit, layout"
        ''' <summary>Sets each visible column's width to its widest text (header or cells).</summary>
        Public Sub BestFitColumns()
            BestFit(visibleOrder.ToList())
        End Sub

        Private Sub BestFit(ByVal cols As List(Of GridColumn))
            Dim f = If(dgv IsNot Nothing, dgv.Font, Control.DefaultFont)
            Dim hf = If(HeaderAppearance IsNot Nothing AndAlso HeaderAppearance.Font IsNot Nothing, HeaderAppearance.Font, f)
            Dim n = Math.Min(DataRowCount, 2000)
            For Each c In cols
                If c.OptionsColumn.FixedWidth Then Continue For
                Dim w = TextRenderer.MeasureText(c.GetCaption(), hf).Width + 20
                For h = 0 To n - 1
                    w = Math.Max(w, TextRenderer.MeasureText(GetRowCellDisplayText(h, c), f).Width + 10)
                Next
                c.Width = Math.Max(w, c.MinWidth)
            Next
            OnLayout()
        End Sub

        ''' <summary>Writes the columns' order, visibility, widths, sorting and filters.</summary>
        Public Sub SaveLayoutToXml(ByVal xmlFile As String)
            Dim doc As New Xml.XmlDocument()
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", "utf-8", Nothing))
            Dim root = doc.CreateElement("ViewLayout")
            root.SetAttribute("Name", Name)
            doc.AppendChild(root)
            For Each c As GridColumn In _columns
                Dim el = doc.CreateElement("Column")
                el.SetAttribute("Name", c.Name)
                el.SetAttribute("FieldName", c.FieldName)
                el.SetAttribute("VisibleIndex", c.VisibleIndex.ToString(CultureInfo.InvariantCulture))
                el.SetAttribute("Width", c.Width.ToString(CultureInfo.InvariantCulture))
                el.SetAttribute("SortOrder", c.SortOrder.ToString())
                el.SetAttribute("SortIndex", sortColumns.IndexOf(c).ToString(CultureInfo.InvariantCulture))
                el.SetAttribute("Filter", c.FilterInfo.FilterString)
                root.AppendChild(el)
            Next
            doc.Save(xmlFile)
        End Sub

        ''' <summary>Reads a layout written by SaveLayoutToXml.</summary>
        Public Sub RestoreLayoutFromXml(ByVal xmlFile As String)
            Dim doc As New Xml.XmlDocument()
            doc.Load(xmlFile)
            Dim entries As New List(Of KeyValuePair(Of GridColumn, Xml.XmlElement))
            For Each el As Xml.XmlElement In doc.DocumentElement.SelectNodes("Column")
                Dim c As GridColumn = Nothing
                For Each x As GridColumn In _columns
                    If x.Name <> "" AndAlso x.Name = el.GetAttribute("Name") Then c = x : Exit For
                Next
                If c Is Nothing AndAlso el.GetAttribute("Name") = "" Then c = _columns(el.GetAttribute("FieldName"))
                If c IsNot Nothing Then entries.Add(New KeyValuePair(Of GridColumn, Xml.XmlElement)(c, el))
            Next
            Dim inv = CultureInfo.InvariantCulture
            Dim listed = entries.Select(Function(p) p.Key).ToList()
            Dim shown = entries.Where(Function(p) CInt(p.Value.GetAttribute("VisibleIndex")) >= 0).
                OrderBy(Function(p) CInt(p.Value.GetAttribute("VisibleIndex"))).Select(Function(p) p.Key).ToList()
            visibleOrder.RemoveAll(Function(c) listed.Contains(c))
            visibleOrder.InsertRange(0, shown)
            sortColumns.Clear()
            For Each p In entries.Where(Function(x) CInt(x.Value.GetAttribute("SortIndex")) >= 0).OrderBy(Function(x) CInt(x.Value.GetAttribute("SortIndex")))
                sortColumns.Add(p.Key)
            Next
            syncing = True
            Try
                For Each p In entries
                    p.Key.Width = Integer.Parse(p.Value.GetAttribute("Width"), inv)
                    p.Key.SortOrder = CType([Enum].Parse(GetType(DevExpress.Data.ColumnSortOrder), p.Value.GetAttribute("SortOrder")), DevExpress.Data.ColumnSortOrder)
                    Dim f = p.Value.GetAttribute("Filter")
                    p.Key.FilterInfo = If(f = "", Nothing, New ColumnFilterInfo(f))
                Next
            Finally
                syncing = False
            End Try
            ColumnsChanged()
            ApplyFilterAndSort(True)
        End Sub
#End Region

#Region "Export"
        ''' <summary>The visible columns' captions and the shown rows' cells (texts or values).</summary>
        Friend Function GetExportRows(ByVal displayText As Boolean) As List(Of Object())
            Dim cols = VisibleColumns
            Dim rows As New List(Of Object())
            For h = 0 To DataRowCount - 1
                Dim cells(cols.Count - 1) As Object
                For i = 0 To cols.Count - 1
                    cells(i) = If(displayText, CObj(GetRowCellDisplayText(h, cols(i))), GetRowCellValue(h, cols(i)))
                Next
                rows.Add(cells)
            Next
            Return rows
        End Function

        ''' <summary>Tab-separated text: a header line and one line per shown row.</summary>
        Public Sub ExportToText(ByVal fileName As String)
            Dim cols = VisibleColumns
            Using w As New IO.StreamWriter(fileName, False, New Text.UTF8Encoding(True))
                w.WriteLine(String.Join(vbTab, cols.Select(Function(c) c.GetCaption())))
                For Each r In GetExportRows(True)
                    w.WriteLine(String.Join(vbTab, r.Select(Function(x) CStr(x).Replace(vbTab, " ").Replace(vbCrLf, " ").Replace(vbLf, " "))))
                Next
            End Using
        End Sub

        ''' <summary>An HTML table of the shown rows (with the footer's summaries when shown).</summary>
        Public Sub ExportToHtml(ByVal fileName As String)
            Dim cols = VisibleColumns
            Dim enc = Function(s As String) Net.WebUtility.HtmlEncode(s)
            Using w As New IO.StreamWriter(fileName, False, New Text.UTF8Encoding(True))
                w.WriteLine("<!DOCTYPE html>")
                w.WriteLine("<html><head><meta charset=""utf-8""><title>" & enc(If(ViewCaption <> "", ViewCaption, Name)) & "</title></head><body>")
                w.WriteLine("<table border=""1"" cellspacing=""0"" cellpadding=""2"">")
                w.Write("<tr>")
                For Each c In cols
                    w.Write("<th" & If(_optionsPrint.AutoWidth, "", " width=""" & c.Width & """") & ">" & enc(c.GetCaption()) & "</th>")
                Next
                w.WriteLine("</tr>")
                For Each r In GetExportRows(True)
                    w.WriteLine("<tr>" & String.Concat(r.Select(Function(x) "<td>" & enc(CStr(x)) & "</td>")) & "</tr>")
                Next
                If ShowFooter Then
                    w.WriteLine("<tr>" & String.Concat(cols.Select(Function(c) "<td><b>" & enc(c.SummaryItem.GetDisplayText()) & "</b></td>")) & "</tr>")
                End If
                w.WriteLine("</table></body></html>")
            End Using
        End Sub

        ''' <summary>A SpreadsheetML workbook of the shown rows (display texts, or typed values).</summary>
        Friend Sub ExportToSpreadsheet(ByVal fileName As String, ByVal displayText As Boolean)
            Dim cols = VisibleColumns
            Dim settings As New Xml.XmlWriterSettings() With {.Indent = True, .Encoding = New Text.UTF8Encoding(False)}
            Const ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
            Using w = Xml.XmlWriter.Create(fileName, settings)
                w.WriteStartDocument()
                w.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                w.WriteStartElement("Workbook", ss)
                w.WriteAttributeString("xmlns", "ss", Nothing, ss)
                w.WriteStartElement("Styles", ss)
                w.WriteStartElement("Style", ss) : w.WriteAttributeString("ss", "ID", ss, "h")
                w.WriteStartElement("Font", ss) : w.WriteAttributeString("ss", "Bold", ss, "1") : w.WriteEndElement()
                w.WriteEndElement()
                w.WriteStartElement("Style", ss) : w.WriteAttributeString("ss", "ID", ss, "d")
                w.WriteStartElement("NumberFormat", ss) : w.WriteAttributeString("ss", "Format", ss, "General Date") : w.WriteEndElement()
                w.WriteEndElement()
                w.WriteEndElement()
                w.WriteStartElement("Worksheet", ss)
                w.WriteAttributeString("ss", "Name", ss, If(Name <> "", Name, "Sheet1"))
                w.WriteStartElement("Table", ss)
                For Each c In cols
                    w.WriteStartElement("Column", ss) : w.WriteAttributeString("ss", "Width", ss, (c.Width * 3 \ 4).ToString(CultureInfo.InvariantCulture)) : w.WriteEndElement()
                Next
                w.WriteStartElement("Row", ss)
                For Each c In cols
                    WriteCell(w, ss, c.GetCaption(), "h")
                Next
                w.WriteEndElement()
                For Each r In GetExportRows(displayText)
                    w.WriteStartElement("Row", ss)
                    For Each x In r
                        WriteCell(w, ss, x, Nothing)
                    Next
                    w.WriteEndElement()
                Next
                w.WriteEndElement() ' Table
                w.WriteEndElement() ' Worksheet
                w.WriteEndElement() ' Workbook
            End Using
        End Sub

        Private Shared Sub WriteCell(ByVal w As Xml.XmlWriter, ByVal ss As String, ByVal value As Object, ByVal style As String)
            w.WriteStartElement("Cell", ss)
            Dim type = "String", text = ""
            If value Is Nothing OrElse IsDBNull(value) Then
                text = ""
            ElseIf TypeOf value Is Date Then
                type = "DateTime" : style = "d" : text = CDate(value).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)
            ElseIf TypeOf value Is Boolean Then
                type = "Boolean" : text = If(CBool(value), "1", "0")
            ElseIf TypeOf value Is String Then
                text = CStr(value)
            ElseIf TypeOf value Is IFormattable AndAlso IsNumeric(value) Then
                type = "Number" : text = DirectCast(value, IFormattable).ToString(Nothing, CultureInfo.InvariantCulture)
            Else
                text = value.ToString()
            End If
            If style IsNot Nothing Then w.WriteAttributeString("ss", "StyleID", ss, style)
            w.WriteStartElement("Data", ss)
            w.WriteAttributeString("ss", "Type", ss, type)
            w.WriteString(text)
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub
#End Region

#Region "Display"
        ''' <summary>The panel showing the view: its DataGridView, filter panel and footer.</summary>
        Friend ReadOnly Property Host As Panel
            Get
                If _host Is Nothing Then CreateHost()
                Return _host
            End Get
        End Property

        Private Sub CreateHost()
            _host = New Panel() With {.Dock = DockStyle.Fill}
            dgv = New ViewGrid(Me)
            dgv.AutoGenerateColumns = False
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.AllowUserToOrderColumns = True
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv.MultiSelect = False
            dgv.RowHeadersWidth = 22
            dgv.BackgroundColor = SystemColors.Window
            dgv.BorderStyle = BorderStyle.None
            dgv.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            dgv.Dock = DockStyle.Fill
            footer = New FooterPanel() With {.Dock = DockStyle.Bottom, .Visible = False}
            filterLabel = New Label() With {.Dock = DockStyle.Bottom, .Visible = False, .AutoEllipsis = True, .Height = 20, .TextAlign = ContentAlignment.MiddleLeft, .BackColor = SystemColors.Control}
            _host.Controls.Add(dgv)
            _host.Controls.Add(filterLabel)
            _host.Controls.Add(footer)
            dgv.BringToFront()
            AddHandler footer.Paint, AddressOf Footer_Paint
            AddHandler dgv.CurrentCellChanged, AddressOf Grid_CurrentCellChanged
            AddHandler dgv.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler dgv.CellPainting, AddressOf Grid_CellPainting
            AddHandler dgv.CellMouseClick, AddressOf Grid_CellMouseClick
            AddHandler dgv.CellBeginEdit, AddressOf Grid_CellBeginEdit
            AddHandler dgv.CellValidating, AddressOf Grid_CellValidating
            AddHandler dgv.CellValueChanged, AddressOf Grid_CellValueChanged
            AddHandler dgv.Leave, AddressOf Grid_Leave
            AddHandler dgv.DataError, AddressOf Grid_DataError
            AddHandler dgv.ColumnHeaderMouseClick, AddressOf Grid_ColumnHeaderMouseClick
            AddHandler dgv.ColumnWidthChanged, AddressOf Grid_ColumnWidthChanged
            AddHandler dgv.ColumnDisplayIndexChanged, AddressOf Grid_ColumnDisplayIndexChanged
            AddHandler dgv.Scroll, Sub(s, e) InvalidateFooter()
            AddHandler dgv.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler dgv.KeyDown, AddressOf Grid_KeyDown
            AddHandler dgv.MouseUp, AddressOf Grid_MouseUp
            AddHandler dgv.Click, Sub(s, e) If GridControl IsNot Nothing Then GridControl.ForwardClick(e)
            AddHandler dgv.Enter, Sub(s, e) If GridControl IsNot Nothing Then GridControl.SetFocusedView(Me)
            AddHandler dgv.DataBindingComplete, Sub(s, e) ScheduleGridSync()
            AddHandler dgv.HandleCreated, Sub(s, e) ScheduleColumnRebuild()
            syncing = True
            Try
                dgv.DataSource = dataView
            Finally
                syncing = False
            End Try
            RebuildGridColumns()
            UpdatePanels()
        End Sub

        Private Function FindGridColumn(ByVal c As GridColumn) As DataGridViewColumn
            If dgv Is Nothing OrElse columnsDirty Then Return Nothing
            For Each gc As DataGridViewColumn In dgv.Columns
                If gc.Tag Is c Then Return gc
            Next
            Return Nothing
        End Function

        Private Sub ScheduleColumnRebuild()
            If dgv Is Nothing OrElse Not columnsDirty Then Return
            If dgv.IsHandleCreated Then
                dgv.BeginInvoke(New MethodInvoker(AddressOf RebuildGridColumns))
            Else
                RebuildGridColumns()
            End If
        End Sub

        ''' <summary>Makes the DataGridView's columns from the visible columns.</summary>
        Private Sub RebuildGridColumns()
            If dgv Is Nothing OrElse Not columnsDirty OrElse initCount > 0 Then Return
            columnsDirty = False
            syncing = True
            Try
                dgv.Columns.Clear()
                Dim editable = _optionsBehavior.Editable
                dgv.ReadOnly = Not editable
                dgv.AllowUserToAddRows = AllowNewRows AndAlso editable AndAlso dataView IsNot Nothing AndAlso dataView.AllowNew
                dgv.MultiSelect = _optionsSelection.MultiSelect
                Dim ha = HeaderAppearance
                If ha IsNot Nothing AndAlso (ha.Options.UseFont OrElse ha.Options.UseForeColor) Then
                    dgv.EnableHeadersVisualStyles = False
                    If ha.Font IsNot Nothing Then dgv.ColumnHeadersDefaultCellStyle.Font = ha.Font
                    If Not ha.ForeColor.IsEmpty Then dgv.ColumnHeadersDefaultCellStyle.ForeColor = ha.ForeColor
                End If
                Dim i = 0
                For Each c In visibleOrder
                    Dim dc As DataColumn = If(_table IsNot Nothing AndAlso _table.Columns.Contains(c.FieldName), _table.Columns(c.FieldName), Nothing)
                    Dim bound = Not IsUnbound(c)
                    Dim gc As DataGridViewColumn
                    If bound AndAlso (TypeOf c.ColumnEdit Is RepositoryItemCheckEdit OrElse (c.ColumnEdit Is Nothing AndAlso dc.DataType Is GetType(Boolean))) Then
                        gc = New DataGridViewCheckBoxColumn()
                    Else
                        gc = New DataGridViewTextBoxColumn() With {.CellTemplate = New ViewTextCell()}
                    End If
                    gc.Tag = c
                    gc.Name = If(c.Name <> "", c.Name, c.FieldName)
                    gc.DataPropertyName = If(bound, c.FieldName, "")
                    gc.HeaderText = c.GetCaption()
                    gc.SortMode = DataGridViewColumnSortMode.Programmatic
                    gc.MinimumWidth = Math.Max(2, Math.Min(c.MinWidth, c.Width))
                    gc.Width = Math.Max(c.Width, gc.MinimumWidth)
                    If ColumnAutoWidth Then
                        gc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        gc.FillWeight = Math.Max(c.Width, 1)
                    End If
                    gc.Resizable = If(c.OptionsColumn.AllowSize AndAlso Not c.OptionsColumn.FixedWidth, DataGridViewTriState.True, DataGridViewTriState.False)
                    gc.ReadOnly = Not bound OrElse Not editable OrElse c.OptionsColumn.ReadOnly OrElse Not c.OptionsColumn.AllowEdit OrElse (c.ColumnEdit IsNot Nothing AndAlso c.ColumnEdit.ReadOnly)
                    Dim numeric = dc IsNot Nothing AndAlso (c.ColumnEdit Is Nothing OrElse TypeOf c.ColumnEdit Is RepositoryItemSpinEdit OrElse c.ColumnEdit.GetType() Is GetType(RepositoryItemTextEdit)) AndAlso (dc.DataType Is GetType(Double) OrElse dc.DataType Is GetType(Decimal) OrElse dc.DataType Is GetType(Single) OrElse dc.DataType Is GetType(Integer) OrElse dc.DataType Is GetType(Long) OrElse dc.DataType Is GetType(Short))
                    gc.DefaultCellStyle.Alignment = ToCellAlignment(c.AppearanceCell.GetContentAlignment(If(numeric, HorizontalAlignment.Right, HorizontalAlignment.Left)))
                    Dim hAlign = If(ha IsNot Nothing, ha.GetContentAlignment(HorizontalAlignment.Left), HorizontalAlignment.Left)
                    gc.HeaderCell.Style.Alignment = ToCellAlignment(c.AppearanceHeader.GetContentAlignment(hAlign))
                    dgv.Columns.Add(gc)
                    gc.DisplayIndex = i
                    i += 1
                Next
            Finally
                syncing = False
            End Try
            UpdateSortGlyphs()
            UpdatePanels()
            SyncGrid()
        End Sub

        Private Shared Function ToCellAlignment(ByVal a As HorizontalAlignment) As DataGridViewContentAlignment
            Select Case a
                Case HorizontalAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HorizontalAlignment.Right : Return DataGridViewContentAlignment.MiddleRight
            End Select
            Return DataGridViewContentAlignment.MiddleLeft
        End Function

        Private Sub UpdateSortGlyphs()
            If dgv Is Nothing OrElse columnsDirty Then Return
            For Each gc As DataGridViewColumn In dgv.Columns
                Dim c = TryCast(gc.Tag, GridColumn)
                If c Is Nothing Then Continue For
                gc.HeaderCell.SortGlyphDirection = If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending, SortOrder.Ascending,
                    If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Descending, SortOrder.Descending, SortOrder.None))
            Next
        End Sub

        ''' <summary>Filter panel and footer follow the options, the filter and the summaries.</summary>
        Private Sub UpdatePanels()
            If _host Is Nothing Then Return
            Dim ft = ActiveFilterText
            filterLabel.Text = ft
            filterLabel.Visible = FilterPanelMode = ShowFilterPanelMode.ShowAlways OrElse (FilterPanelMode = ShowFilterPanelMode.Default AndAlso ft <> "")
            Dim fa = FooterAppearance
            Dim f = If(fa IsNot Nothing AndAlso fa.Font IsNot Nothing, fa.Font, dgv.Font)
            footer.Height = f.Height + 8
            footer.Visible = ShowFooter
            InvalidateFooter()
        End Sub

        Friend Sub InvalidateFooter()
            If footer IsNot Nothing AndAlso footer.Visible Then footer.Invalidate()
        End Sub

        Private Sub Footer_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim fa = FooterAppearance
            Dim f = If(fa IsNot Nothing AndAlso fa.Font IsNot Nothing, fa.Font, dgv.Font)
            Dim fc = If(fa IsNot Nothing AndAlso Not fa.ForeColor.IsEmpty, fa.ForeColor, SystemColors.ControlText)
            For Each gc As DataGridViewColumn In dgv.Columns
                Dim c = TryCast(gc.Tag, GridColumn)
                If c Is Nothing OrElse c.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.None Then Continue For
                Dim r = dgv.GetColumnDisplayRectangle(gc.Index, False)
                If r.Width <= 0 Then Continue For
                Dim box As New Rectangle(r.Left + 1, 2, r.Width - 2, footer.Height - 4)
                ControlPaint.DrawBorder3D(e.Graphics, box, Border3DStyle.SunkenOuter)
                TextRenderer.DrawText(e.Graphics, c.SummaryItem.GetDisplayText(), f, box, fc, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        ''' <summary>Rows were added, removed or moved: until the DataGridView has followed, its own
        ''' moves of the current cell are not taken as focus changes, and then it is set to the focus.</summary>
        Private Sub BeginDataChange()
            If dgv IsNot Nothing AndAlso dgv.IsHandleCreated Then ScheduleGridSync()
        End Sub

        Private Sub ScheduleGridSync()
            If dgv Is Nothing Then Return
            If dgv.IsHandleCreated Then
                If gridSyncPending Then Return
                gridSyncPending = True
                dgv.BeginInvoke(New MethodInvoker(AddressOf SyncGrid))
            Else
                SyncGrid()
            End If
        End Sub

        ''' <summary>Moves the DataGridView's current cell to the focused row and column.</summary>
        Private Sub SyncGrid()
            gridSyncPending = False
            If dgv Is Nothing OrElse columnsDirty OrElse dgv.Columns.Count = 0 Then Return
            Dim h = _focusedHandle
            Dim gc = FindGridColumn(FocusedColumn)
            If gc Is Nothing Then gc = dgv.Columns(0)
            syncing = True
            Try
                If h >= 0 AndAlso h < dgv.Rows.Count Then
                    If dgv.CurrentCell Is Nothing OrElse dgv.CurrentCell.RowIndex <> h OrElse dgv.CurrentCell.ColumnIndex <> gc.Index Then
                        dgv.CurrentCell = dgv(gc.Index, h)
                    End If
                ElseIf h < 0 AndAlso clearCurrentRequested AndAlso dgv.CurrentCell IsNot Nothing Then
                    dgv.CurrentCell = Nothing
                End If
                clearCurrentRequested = False
            Catch ex As InvalidOperationException
            Finally
                syncing = False
            End Try
        End Sub

        Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If syncing OrElse gridSyncPending OrElse dgv.CurrentCell Is Nothing Then Return
            Dim gc = dgv.Columns(dgv.CurrentCell.ColumnIndex)
            _focusedColumn = TryCast(gc.Tag, GridColumn)
            Dim r = dgv.CurrentCell.RowIndex
            SetFocus(If(r < DataRowCount, r, Global.DevExpress.XtraGrid.GridControl.NewItemRowHandle))
        End Sub

        Private Function ColumnAt(ByVal index As Integer) As GridColumn
            If index < 0 OrElse index >= dgv.Columns.Count Then Return Nothing
            Return TryCast(dgv.Columns(index).Tag, GridColumn)
        End Function

        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            Dim c = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse Not IsDataRow(e.RowIndex) Then Return
            If Not TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then
                e.Value = GetRowCellDisplayText(e.RowIndex, c)
                e.FormattingApplied = True
            End If
            Dim app As New AppearanceObject()
            StyleCell(e.RowIndex, c, app)
            If app.Options.UseBackColor AndAlso app.BackColor.A = 255 Then e.CellStyle.BackColor = app.BackColor
            If app.Options.UseForeColor AndAlso app.ForeColor.A = 255 Then e.CellStyle.ForeColor = app.ForeColor : e.CellStyle.SelectionForeColor = app.ForeColor
            If app.Options.UseFont AndAlso app.Font IsNot Nothing Then e.CellStyle.Font = app.Font
        End Sub

        ''' <summary>The buttons a plain button editor shows in its cells.</summary>
        Private Shared Function CellButtons(ByVal c As GridColumn) As List(Of EditorButton)
            Dim be = TryCast(c.ColumnEdit, RepositoryItemButtonEdit)
            If be Is Nothing OrElse be.GetType() IsNot GetType(RepositoryItemButtonEdit) Then Return Nothing
            Dim l = be.Buttons.Where(Function(b) b.Visible).ToList()
            Return If(l.Count = 0, Nothing, l)
        End Function

        Private Shared Function ButtonRects(ByVal c As GridColumn, ByVal cell As Rectangle, ByVal count As Integer) As Rectangle()
            Dim be = DirectCast(c.ColumnEdit, RepositoryItemButtonEdit)
            Dim w = If(be.TextEditStyle = TextEditStyles.HideTextEditor, Math.Max(cell.Width \ count, 1), Math.Min(18, cell.Width \ count))
            Dim r(count - 1) As Rectangle
            For i = 0 To count - 1
                r(i) = New Rectangle(cell.Right - (count - i) * w, cell.Top + 1, w, cell.Height - 2)
            Next
            Return r
        End Function

        Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse Not IsDataRow(e.RowIndex) Then Return
            Dim c = ColumnAt(e.ColumnIndex)
            If c Is Nothing Then Return
            Dim buttons = CellButtons(c)
            Dim text = TryCast(e.FormattedValue, String)
            ' Mono's text cell draws "&" as a mnemonic: it is given the text with each "&" doubled.
            Dim prefixed = text IsNot Nothing AndAlso text.Contains("&") AndAlso TypeOf dgv(e.ColumnIndex, e.RowIndex) Is DataGridViewTextBoxCell
            If buttons Is Nothing AndAlso Not prefixed Then Return
            Dim shown = If(prefixed, New DataGridViewCellPaintingEventArgs(dgv, e.Graphics, e.ClipBounds, e.CellBounds, e.RowIndex, e.ColumnIndex, e.State, e.Value, text.Replace("&", "&&"), e.ErrorText, e.CellStyle, e.AdvancedBorderStyle, e.PaintParts), e)
            shown.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            e.Handled = True
            If buttons Is Nothing Then Return
            Dim rects = ButtonRects(c, e.CellBounds, buttons.Count)
            For i = 0 To buttons.Count - 1
                ControlPaint.DrawButton(e.Graphics, rects(i), If(buttons(i).Enabled, ButtonState.Normal, ButtonState.Inactive))
                TextRenderer.DrawText(e.Graphics, buttons(i).GlyphText, dgv.Font, rects(i), SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        Private Sub Grid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If e.RowIndex < 0 OrElse e.Button <> MouseButtons.Left Then Return
            Dim c = ColumnAt(e.ColumnIndex)
            If c Is Nothing Then Return
            If TypeOf c.ColumnEdit Is RepositoryItemHyperLinkEdit Then
                c.ColumnEdit.RaiseClick(c.ColumnEdit, EventArgs.Empty)
                Return
            End If
            If TypeOf c.ColumnEdit Is RepositoryItemPopupContainerEdit Then
                If IsDataRow(e.RowIndex) AndAlso _optionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit AndAlso Not c.OptionsColumn.ReadOnly Then ShowPopupEditor(e.RowIndex, c)
                Return
            End If
            Dim buttons = CellButtons(c)
            If buttons Is Nothing OrElse Not IsDataRow(e.RowIndex) Then Return
            Dim cell = dgv.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            Dim pt As New Point(cell.Left + e.X, cell.Top + e.Y)
            Dim rects = ButtonRects(c, cell, buttons.Count)
            For i = 0 To buttons.Count - 1
                If rects(i).Contains(pt) AndAlso buttons(i).Enabled Then
                    DirectCast(c.ColumnEdit, RepositoryItemButtonEdit).RaiseButtonClick(c.ColumnEdit, New ButtonPressedEventArgs(buttons(i)))
                    Return
                End If
            Next
        End Sub

        Private Sub Grid_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            ' The row's edit begins: its stored values come back when it is cancelled (DropRow).
            If IsDataRow(e.RowIndex) AndAlso Not dataView(e.RowIndex).IsNew Then dataView(e.RowIndex).BeginEdit()
            Dim c = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse c.ColumnEdit Is Nothing Then Return
            Dim item = c.ColumnEdit
            Dim te = TryCast(item, RepositoryItemTextEdit)
            Dim choices = GetChoices(item)
            If choices IsNot Nothing Then
                e.Cancel = True
                ShowChoices(e.RowIndex, c, choices)
            ElseIf te IsNot Nothing AndAlso te.TextEditStyle <> TextEditStyles.Standard Then
                e.Cancel = True
            End If
        End Sub

        ''' <summary>The values a look-up, image combo or combo editor offers, with their texts.</summary>
        Private Shared Function GetChoices(ByVal item As RepositoryItem) As List(Of KeyValuePair(Of Object, String))
            Dim l As New List(Of KeyValuePair(Of Object, String))
            If TypeOf item Is RepositoryItemLookUpEditBase Then
                Dim lk = DirectCast(item, RepositoryItemLookUpEditBase)
                Dim list = lk.GetList()
                If list IsNot Nothing Then
                    For Each r As Object In list
                        Dim d = RepositoryItemLookUpEditBase.GetField(r, If(lk.DisplayMember = "", lk.ValueMember, lk.DisplayMember))
                        l.Add(New KeyValuePair(Of Object, String)(RepositoryItemLookUpEditBase.GetField(r, lk.ValueMember), If(d Is Nothing OrElse IsDBNull(d), "", d.ToString())))
                    Next
                End If
            ElseIf TypeOf item Is RepositoryItemImageComboBox Then
                For Each it As ImageComboBoxItem In DirectCast(item, RepositoryItemImageComboBox).Items
                    l.Add(New KeyValuePair(Of Object, String)(it.Value, it.Description))
                Next
            ElseIf TypeOf item Is RepositoryItemComboBox Then
                For Each it As Object In DirectCast(item, RepositoryItemComboBox).Items
                    l.Add(New KeyValuePair(Of Object, String)(it, If(it Is Nothing, "", it.ToString())))
                Next
            Else
                Return Nothing
            End If
            Return l
        End Function

        ''' <summary>A drop-down list under the cell; the chosen value goes into the cell.</summary>
        Private Sub ShowChoices(ByVal rowIndex As Integer, ByVal c As GridColumn, ByVal choices As List(Of KeyValuePair(Of Object, String)))
            Dim gc = FindGridColumn(c)
            If gc Is Nothing Then Return
            Dim cell = dgv.GetCellDisplayRectangle(gc.Index, rowIndex, False)
            Dim lb As New ListBox() With {.IntegralHeight = False, .BorderStyle = BorderStyle.FixedSingle}
            For Each ch In choices
                lb.Items.Add(ch.Value)
            Next
            lb.Size = New Size(Math.Max(cell.Width, 120), Math.Max(1, Math.Min(choices.Count, 10)) * (lb.ItemHeight + 2) + 8)
            Dim hostItem As New ToolStripControlHost(lb) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False, .Size = lb.Size}
            ' One drop-down for the view's life, disposed with its grid on the UI thread; the last list
            ' goes when the next one comes (a control host left to Mono's finalizer kills the process).
            If choicesDropDown Is Nothing Then
                choicesDropDown = New ToolStripDropDown() With {.Padding = Padding.Empty}
                AddHandler dgv.Disposed, Sub(s, e) choicesDropDown.Dispose()
                ' Mono's drop-down keeps the keyboard after Close: it lets it go, and after a pick, a
                ' key or a click the grid takes the keys again. Up/Down/Enter go to the list, not its items.
                AddHandler choicesDropDown.Closed, Sub(s, e)
                                                       GetType(ToolStrip).GetProperty("KeyboardActive", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.SetValue(choicesDropDown, False)
                                                       If e.CloseReason <> ToolStripDropDownCloseReason.AppFocusChange Then dgv.Focus()
                                                   End Sub
                AddHandler choicesDropDown.PreviewKeyDown, Sub(s, e) e.IsInputKey = e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Enter
            End If
            Dim dd As ToolStripDropDown = choicesDropDown
            For Each old As ToolStripItem In dd.Items.Cast(Of ToolStripItem)().ToArray()
                dd.Items.Remove(old)
                old.Dispose()
            Next
            dd.Items.Add(hostItem)
            Dim pick = Sub()
                           If lb.SelectedIndex < 0 Then Return
                           Dim v = choices(lb.SelectedIndex).Key
                           If Not c.ColumnEdit.ValidateValue(If(v Is Nothing, DBNull.Value, v)) Then Return
                           dd.Close()
                           If Not IsDataRow(rowIndex) Then
                               ' The new-item row: starting an edit adds the row to the data.
                               dgv.NotifyCurrentCellDirty(True)
                               rowIndex = DataRowCount - 1
                           End If
                           If IsDataRow(rowIndex) Then
                               dataView(rowIndex)(c.FieldName) = If(v Is Nothing, DBNull.Value, v)
                               pendingEdit = dataView(rowIndex)
                               dgv.InvalidateRow(rowIndex)
                           End If
                       End Sub
            AddHandler lb.Click, Sub(s, e) pick()
            AddHandler lb.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then pick()
            dd.Show(dgv, New Point(cell.Left, cell.Bottom))
            lb.Focus()
        End Sub

        ''' <summary>The column's popup container editor, in place over the cell (hidden), opens its
        ''' drop-down under the cell.</summary>
        Private Sub ShowPopupEditor(ByVal rowIndex As Integer, ByVal c As GridColumn)
            Dim gc = FindGridColumn(c)
            If gc Is Nothing Then Return
            If popupEditor Is Nothing OrElse popupEditor.Properties IsNot c.ColumnEdit Then
                If popupEditor IsNot Nothing Then popupEditor.Dispose()
                popupEditor = DirectCast(c.ColumnEdit.CreateEditor(), DevExpress.XtraEditors.PopupContainerEdit)
                popupEditor.Visible = False
                dgv.Controls.Add(popupEditor)
            End If
            popupEditor.Bounds = dgv.GetCellDisplayRectangle(gc.Index, rowIndex, False)
            popupEditor.ShowPopup()
        End Sub

        Private Sub Grid_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
            ' A text cell's text was validated before it was parsed (ParseEditedText).
            If TypeOf dgv.CurrentCell Is ViewTextCell Then
                e.Cancel = textRefused
            ElseIf Not ValidEdit(e.ColumnIndex, e.RowIndex, e.FormattedValue) Then
                e.Cancel = True
            End If
        End Sub

        ''' <summary>The edited value goes through ValidatingEditor, which may refuse it or give it
        ''' another value (CellParsing then takes that one).</summary>
        Private Function ValidEdit(ByVal column As Integer, ByVal row As Integer, ByVal value As Object) As Boolean
            If syncing OrElse Not dgv.IsCurrentCellInEditMode Then Return True
            Dim args As New BaseContainerValidateEditorEventArgs(value)
            RaiseEvent ValidatingEditor(Me, args)
            If Not args.Valid OrElse args.Cancel Then
                Dim iv As New InvalidValueExceptionEventArgs(args.ErrorText, value)
                RaiseEvent InvalidValueException(Me, iv)
                If iv.ExceptionMode = ExceptionMode.DisplayError Then dgv(column, row).ErrorText = iv.ErrorText
                Return False
            End If
            dgv(column, row).ErrorText = ""
            If Not Object.Equals(args.Value, value) Then
                parseOverride = args.Value : parseOverrideCell = New Point(column, row)
            End If
            Return True
        End Function

        ''' <summary>Mono's grid parses an edited text before it raises CellValidating (with the
        ''' parsed value) and raises no CellParsing: a text cell gives its text here, where it is
        ''' validated as typed and then parsed. A refused text is left unparsed.</summary>
        Friend Function ParseEditedText(ByVal cell As DataGridViewCell, ByVal text As Object, ByVal style As DataGridViewCellStyle) As DataGridViewCellParsingEventArgs
            Dim e As New DataGridViewCellParsingEventArgs(cell.RowIndex, cell.ColumnIndex, text, cell.ValueType, style)
            textRefused = Not ValidEdit(cell.ColumnIndex, cell.RowIndex, text)
            If textRefused Then e.ParsingApplied = True Else Grid_CellParsing(dgv, e)
            Return e
        End Function

        Private Sub Grid_CellParsing(ByVal sender As Object, ByVal e As DataGridViewCellParsingEventArgs)
            If parseOverrideCell = New Point(e.ColumnIndex, e.RowIndex) Then
                e.Value = If(parseOverride Is Nothing, DBNull.Value, parseOverride)
                parseOverrideCell = New Point(-1, -1)
                If Not IsDBNull(e.Value) AndAlso Not TypeOf e.Value Is String Then e.ParsingApplied = True : Return
                If IsDBNull(e.Value) Then e.ParsingApplied = True : Return
            End If
            Dim s = TryCast(e.Value, String)
            If s Is Nothing OrElse e.DesiredType Is Nothing Then Return
            Try
                If s.Trim() = "" Then
                    e.Value = DBNull.Value
                ElseIf e.DesiredType Is GetType(Double) OrElse e.DesiredType Is GetType(Decimal) OrElse e.DesiredType Is GetType(Single) OrElse
                       e.DesiredType Is GetType(Integer) OrElse e.DesiredType Is GetType(Long) OrElse e.DesiredType Is GetType(Short) Then
                    e.Value = Convert.ChangeType(Decimal.Parse(s, NumberStyles.Any, CultureInfo.CurrentCulture), e.DesiredType)
                ElseIf e.DesiredType Is GetType(Date) Then
                    e.Value = Date.Parse(s, CultureInfo.CurrentCulture)
                Else
                    Return
                End If
                e.ParsingApplied = True
            Catch ex As FormatException
            Catch ex As OverflowException
            End Try
        End Sub

        Private Sub Grid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            If Not syncing AndAlso IsDataRow(e.RowIndex) Then pendingEdit = dataView(e.RowIndex)
        End Sub

        ''' <summary>The grid moves its current cell from row to the row target (moves within a row
        ''' leave nothing): an untouched new row is dropped, an edited one is validated (ValidateRow)
        ''' and stored (RowUpdated), or, when not valid, shows its error and keeps the focus (False).
        ''' This is done before Mono's grid moves, with its current cell taken off the row, as the
        ''' rows change under it; target then names the row where the target row is now.</summary>
        Friend Function LeaveRow(ByVal row As Integer, ByRef target As Integer, ByVal column As Integer) As Boolean
            If syncing OrElse Not IsDataRow(row) Then Return True
            If dgv.IsCurrentCellInEditMode AndAlso Not dgv.EndEdit() Then Return False
            Dim drv = dataView(row)
            If drv IsNot pendingEdit AndAlso Not drv.IsNew AndAlso drv.Row IsNot startedRow Then Return True
            Dim targetRow = If(IsDataRow(target), dataView(target).Row, Nothing)
            dgv.CurrentCell = Nothing
            If drv IsNot pendingEdit Then
                DropRow(drv)
            ElseIf Not CommitRow(drv, row) Then
                Return False
            End If
            For i = 0 To DataRowCount - 1
                If dataView(i).Row Is targetRow Then target = i : Exit For
            Next
            target = Math.Min(target, dgv.Rows.Count - 1)
            _focusedColumn = ColumnAt(column)
            SetFocus(If(target < DataRowCount, target, Global.DevExpress.XtraGrid.GridControl.NewItemRowHandle))
            Return target >= 0
        End Function

        Friend Sub Grid_Leave(ByVal sender As Object, ByVal e As EventArgs)
            ' Still editing: the grid refused the value when it was left.
            If dgv.IsCurrentCellInEditMode Then dgv.CancelRefusedEdit()
            DropUntouchedStartedRow()
            If pendingEdit Is Nothing Then Return
            For i = 0 To DataRowCount - 1
                If dataView(i) Is pendingEdit Then CommitRow(pendingEdit, i) : Return
            Next
            pendingEdit = Nothing
        End Sub

        Private Function CommitRow(ByVal drv As DataRowView, ByVal rowIndex As Integer) As Boolean
            Dim args As New ValidateRowEventArgs(drv)
            RaiseEvent ValidateRow(Me, args)
            If Not args.Valid Then
                If rowIndex < dgv.Rows.Count Then dgv.Rows(rowIndex).ErrorText = args.ErrorText
                Dim back = Sub()
                               For i = 0 To DataRowCount - 1
                                   If dataView(i) Is drv Then FocusedRowHandle = i : Exit For
                               Next
                           End Sub
                If dgv.IsHandleCreated Then dgv.BeginInvoke(back) Else back()
                Return False
            End If
            If rowIndex < dgv.Rows.Count Then dgv.Rows(rowIndex).ErrorText = ""
            pendingEdit = Nothing
            If drv.Row Is startedRow Then startedRow = Nothing
            Try
                drv.EndEdit()
            Catch ex As Exception
                RaiseEvent InvalidValueException(Me, New InvalidValueExceptionEventArgs(ex.Message, Nothing))
                Return False
            End Try
            RestoreNewItemRow()
            If drv.Row.RowState = DataRowState.Detached Then Return True
            Dim raise = Sub() RaiseEvent RowUpdated(Me, New RowObjectEventArgs(drv))
            If dgv.IsHandleCreated Then dgv.BeginInvoke(raise) Else raise()
            Return True
        End Function

        Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            OnKeyDown(e)
        End Sub

        ''' <summary>Escape on a row that is not in a cell edit gives an edited row back its stored
        ''' values; the started row is dropped.</summary>
        Friend Sub CancelRowEdit()
            Dim drv = If(pendingEdit, StartedRowView())
            If drv Is Nothing Then Return
            pendingEdit = Nothing
            DropRow(drv)
            If dgv.CurrentRow IsNot Nothing Then dgv.CurrentRow.ErrorText = ""
            dgv.Invalidate()
        End Sub

        ''' <summary>The user entered the new-item row: its row is added to the data (InitNewRow) and
        ''' gets the current cell; the new-item row is hidden until that row is stored or dropped.</summary>
        Private Sub StartNewRow()
            If dataView Is Nothing Then Return
            Dim col = If(dgv.CurrentCell IsNot Nothing, dgv.CurrentCell.ColumnIndex, 0)
            syncing = True
            Try
                dgv.AllowUserToAddRows = False
            Finally
                syncing = False
            End Try
            startedRow = dataView.AddNew().Row
            Dim h = dataView.Count - 1
            If h < dgv.Rows.Count AndAlso col < dgv.Columns.Count Then dgv.CurrentCell = dgv(col, h)
            ' The grid stands on the focus: the move back to it that the added row asked for would
            ' take the user's next moves in the row (Tab) back to this column.
            _focusedColumn = ColumnAt(col) : gridSyncPending = False
        End Sub

        ''' <summary>Shows the new-item row again (after the added row was stored or dropped). Mono's
        ''' DataView reports a stored new row as added once more, and its grid then shows it twice:
        ''' the grid reads its rows again, its current cell kept on the focus.</summary>
        Private Sub RestoreNewItemRow()
            If dgv Is Nothing OrElse dgv.AllowUserToAddRows Then Return
            Dim show = Sub()
                           If dataView Is Nothing Then Return
                           If dgv.Rows.Count <> dataView.Count AndAlso dgv.BindingContext IsNot Nothing Then BeginDataChange() : DirectCast(dgv.BindingContext(dataView), CurrencyManager).Refresh()
                           dgv.AllowUserToAddRows = AllowNewRows AndAlso _optionsBehavior.Editable AndAlso dataView.AllowNew
                       End Sub
            If dgv.IsHandleCreated Then dgv.BeginInvoke(show) Else show()
        End Sub

        ''' <summary>Escape or leaving an untouched row: its edit is cancelled; the row the new-item
        ''' row started is dropped, also when it already went into the table.</summary>
        Private Sub DropRow(ByVal drv As DataRowView)
            drv.CancelEdit()
            If drv.Row Is startedRow Then
                startedRow = Nothing
                If drv.Row.RowState = DataRowState.Added Then drv.Row.Delete()
            End If
            RestoreNewItemRow()
        End Sub

        ''' <summary>After a refused value ended (Escape, or the grid left with it): the started row,
        ''' untouched, is dropped as an untouched new row is.</summary>
        Friend Sub DropUntouchedStartedRow()
            If pendingEdit Is Nothing AndAlso StartedRowView() IsNot Nothing Then DropRow(StartedRowView())
        End Sub

        ''' <summary>The started row, still new or put into the table by a refused value (else Nothing).</summary>
        Private Function StartedRowView() As DataRowView
            If startedRow Is Nothing Then Return Nothing
            For i = 0 To DataRowCount - 1
                If dataView(i).Row Is startedRow Then Return dataView(i)
            Next
            Return Nothing
        End Function

        Private Sub Grid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
            e.ThrowException = False
            If (e.Context And (DataGridViewDataErrorContexts.Commit Or DataGridViewDataErrorContexts.Parsing)) = 0 Then Return
            Dim iv As New InvalidValueExceptionEventArgs(If(e.Exception IsNot Nothing, e.Exception.Message, ""), Nothing)
            RaiseEvent InvalidValueException(Me, iv)
            If iv.ExceptionMode = ExceptionMode.DisplayError AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                dgv(e.ColumnIndex, e.RowIndex).ErrorText = iv.ErrorText
                e.Cancel = True
            Else
                e.Cancel = False
                dgv.CancelEdit()
            End If
        End Sub

        Private Sub Grid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Left Then Return
            Dim c = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse IsUnbound(c) Then Return
            Dim order = If(c.SortOrder = DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Data.ColumnSortOrder.Descending, DevExpress.Data.ColumnSortOrder.Ascending)
            If (Control.ModifierKeys And Keys.Shift) = 0 Then
                For Each o In sortColumns.ToList()
                    If o IsNot c Then o.SortOrder = DevExpress.Data.ColumnSortOrder.None
                Next
            End If
            c.SortOrder = order
        End Sub

        ''' <summary>The right button on a column header opens the column's menu; elsewhere the grid
        ''' control raises MouseUp.</summary>
        Private Sub Grid_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim hit = dgv.HitTest(e.X, e.Y)
            If e.Button = MouseButtons.Right AndAlso hit.Type = DataGridViewHitTestType.ColumnHeader AndAlso ColumnAt(hit.ColumnIndex) IsNot Nothing Then
                ShowColumnMenu(ColumnAt(hit.ColumnIndex), e.Location)
            ElseIf GridControl IsNot Nothing Then
                GridControl.ForwardMouseUp(dgv, e)
            End If
        End Sub

        ''' <summary>The column menu: sorting, best fit and hiding the column, captions from
        ''' GridLocalizer.Active (the view has no column chooser).</summary>
        Private Sub ShowColumnMenu(ByVal c As GridColumn, ByVal location As Point)
            If columnMenu Is Nothing Then columnMenu = New ContextMenuStrip()
            columnMenu.Items.Clear()
            Dim add = Sub(id As Localization.GridStringId, enabled As Boolean, job As Action)
                          columnMenu.Items.Add(Localization.GridLocalizer.Active.GetLocalizedString(id), Nothing, Sub(s, e) job()).Enabled = enabled
                      End Sub
            Dim sort = Sub(order As DevExpress.Data.ColumnSortOrder)
                           ClearSorting()
                           c.SortOrder = order
                       End Sub
            add(Localization.GridStringId.MenuColumnSortAscending, Not IsUnbound(c), Sub() sort(DevExpress.Data.ColumnSortOrder.Ascending))
            add(Localization.GridStringId.MenuColumnSortDescending, Not IsUnbound(c), Sub() sort(DevExpress.Data.ColumnSortOrder.Descending))
            add(Localization.GridStringId.MenuColumnClearSorting, c.SortOrder <> DevExpress.Data.ColumnSortOrder.None, Sub() c.SortOrder = DevExpress.Data.ColumnSortOrder.None)
            columnMenu.Items.Add(New ToolStripSeparator())
            add(Localization.GridStringId.MenuColumnRemoveColumn, True, Sub() c.Visible = False)
            add(Localization.GridStringId.MenuColumnBestFit, Not c.OptionsColumn.FixedWidth, Sub() BestFit(New List(Of GridColumn) From {c}))
            add(Localization.GridStringId.MenuColumnBestFitAllColumns, True, AddressOf BestFitColumns)
            columnMenu.Show(dgv, location)
        End Sub

        Private Sub Grid_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
            InvalidateFooter()
            If syncing OrElse ColumnAutoWidth Then Return
            Dim c = TryCast(e.Column.Tag, GridColumn)
            If c IsNot Nothing AndAlso c.Width <> e.Column.Width Then
                syncing = True
                Try
                    c.Width = e.Column.Width
                Finally
                    syncing = False
                End Try
                OnLayout()
            End If
        End Sub

        Private Sub Grid_ColumnDisplayIndexChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
            If syncing OrElse columnsDirty OrElse dgv.Columns.Count <> visibleOrder.Count Then Return
            Dim ordered = dgv.Columns.Cast(Of DataGridViewColumn)().OrderBy(Function(g) g.DisplayIndex).Select(Function(g) TryCast(g.Tag, GridColumn)).ToList()
            If ordered.Contains(Nothing) Then Return
            visibleOrder.Clear()
            visibleOrder.AddRange(ordered)
            InvalidateFooter()
            OnLayout()
        End Sub
#End Region

        ''' <summary>The DataGridView of a view (double-buffered).</summary>
        Private Class ViewGrid
            Inherits DataGridView

            Friend ReadOnly owner As ColumnView
            Private leaving As Boolean

            Public Sub New(ByVal owner As ColumnView)
                Me.owner = owner
                DoubleBuffered = True
            End Sub

            ''' <summary>A move to another row leaves the row first (the view's LeaveRow).</summary>
            Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
                Try
                    If Not leaving AndAlso CurrentCell IsNot Nothing AndAlso rowIndex >= 0 AndAlso rowIndex <> CurrentCell.RowIndex Then
                        leaving = True
                        Try
                            If Not owner.LeaveRow(CurrentCell.RowIndex, rowIndex, columnIndex) Then Return False
                        Finally
                            leaving = False
                        End Try
                    End If
                    Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
                Catch ex As DataException
                    KeepRefusedValue()
                    Return False
                End Try
            End Function

            ''' <summary>Mono's grid, when it refuses a value, ends the current edit of its data, which
            ''' adds the started row to the table: a row the table refuses (a required column empty)
            ''' throws there. The value stays refused in its editor, as when that edit ends.</summary>
            Private Sub KeepRefusedValue()
                If EditingControl IsNot Nothing Then EditingControl.Focus()
            End Sub

            Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
                Try
                    MyBase.OnMouseDown(e)
                Catch ex As DataException
                    KeepRefusedValue()
                End Try
            End Sub

            ''' <summary>Left while editing: the edit ends and Mono's grid destroys its editor, which
            ''' has the focus, while the focus moves on, so that no control has it (keys reach
            ''' nothing and a click gives it back to none): the control it moved to takes it once it
            ''' moved. Left with a refused value that the table refused too, the grid's Leave (which
            ''' cancels it) is raised all the same.</summary>
            Protected Overrides Sub OnLeave(ByVal e As EventArgs)
                If IsCurrentCellInEditMode Then BeginInvoke(New MethodInvoker(AddressOf FocusActiveControl))
                Try
                    MyBase.OnLeave(e)
                Catch ex As DataException
                    owner.Grid_Leave(Me, e)
                End Try
            End Sub

            Private Sub FocusActiveControl()
                Dim active = If(FindForm() Is Nothing, Nothing, FindForm().ActiveControl)
                If active IsNot Nothing AndAlso Not active.ContainsFocus Then active.Focus()
            End Sub

            ''' <summary>Escape cancels an edit: Mono's grid leaves the focus on its hidden editor, so
            ''' the grid takes it back. Escape on a row not in a cell edit cancels the row's edit.</summary>
            Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
                Dim cancel = keyData = Keys.Escape AndAlso IsCurrentCellInEditMode
                ' Before the form sees the key (its KeyPreview may close it and store the rows).
                If keyData = Keys.Escape AndAlso Not cancel Then owner.CancelRowEdit()
                Dim done = MyBase.ProcessDialogKey(keyData)
                If cancel Then
                    CancelRefusedEdit()
                    owner.DropUntouchedStartedRow()
                    Focus()
                End If
                Return done
            End Function

            ''' <summary>Ends an edit whose value the grid refused (Escape, or the grid left with it):
            ''' the cell's value and its error go.</summary>
            Friend Sub CancelRefusedEdit()
                If IsCurrentCellInEditMode Then CancelEdit()
                If CurrentCell IsNot Nothing Then CurrentCell.ErrorText = ""
                HideErrorTip()
            End Sub

            ''' <summary>Enter moves to the next row only from an edited cell (it ends the edit); on a
            ''' row that is not edited it is left to the view's KeyDown (the main grid opens its item).</summary>
            Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
                If e.KeyData = Keys.Enter AndAlso Not IsCurrentCellInEditMode Then Return True
                Try
                    Return MyBase.ProcessDataGridViewKey(e)
                Catch ex As DataException
                    KeepRefusedValue()
                    Return True
                End Try
            End Function

            ''' <summary>Mono's grid shows a cell's error in a tooltip of its own, which stays on screen
            ''' when the error goes or the grid's window is destroyed (its dialog closed) while it shows.</summary>
            Private Sub HideErrorTip()
                Dim tip = TryCast(GetType(DataGridView).GetField("tooltip_window", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(Me), ToolTip)
                If tip IsNot Nothing Then tip.Hide(Me)
            End Sub

            Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
                HideErrorTip()
                MyBase.OnHandleDestroyed(e)
            End Sub

            ''' <summary>Entering the new-item row: the view adds the row itself (Mono's grid, left
            ''' to itself, adds a bound row twice and stores the first one empty). While the grid has
            ''' not yet shown the rows of its source (before it is bound, or when the source is
            ''' refilled and the position moves first), its last row only looks like the new-item
            ''' row: nothing is added then.</summary>
            Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
                If e.Row.Index = owner.DataRowCount Then owner.StartNewRow()
            End Sub
        End Class

        ''' <summary>A text cell of a view: its edited text is validated and parsed by the view
        ''' (ParseEditedText) before Mono's grid parses it.</summary>
        Private Class ViewTextCell
            Inherits DataGridViewTextBoxCell

            Public Overrides Function ParseFormattedValue(ByVal formattedValue As Object, ByVal cellStyle As DataGridViewCellStyle, ByVal formattedValueTypeConverter As TypeConverter, ByVal valueTypeConverter As TypeConverter) As Object
                Dim e = DirectCast(DataGridView, ViewGrid).owner.ParseEditedText(Me, formattedValue, cellStyle)
                If e.ParsingApplied Then Return e.Value
                Return MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter)
            End Function
        End Class

        Private Class FooterPanel
            Inherits Panel

            Public Sub New()
                DoubleBuffered = True
                BackColor = SystemColors.Control
            End Sub
        End Class
    End Class

    ''' <summary>The column filters of a view.</summary>
    Public Class ViewFilter
        Private ReadOnly owner As ColumnView

        Friend Sub New(ByVal owner As ColumnView)
            Me.owner = owner
        End Sub

        Public Sub Clear()
            owner.ClearColumnsFilter()
        End Sub

        Public Sub Add(ByVal column As GridColumn, ByVal filter As ColumnFilterInfo)
            If column IsNot Nothing Then column.FilterInfo = filter
        End Sub
    End Class

    Public Class ViewOptionsBehavior
        Private ReadOnly owner As ColumnView
        Private _editable As Boolean = True
        Private _autoUpdateTotalSummary As Boolean = True

        Friend Sub New(ByVal owner As ColumnView)
            Me.owner = owner
        End Sub

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(ByVal value As Boolean)
                _editable = value : owner.OptionsChanged()
            End Set
        End Property

        ''' <summary>Whether total summaries follow each change of the rows (set back to True: recomputed).</summary>
        Public Property AutoUpdateTotalSummary As Boolean
            Get
                Return _autoUpdateTotalSummary
            End Get
            Set(ByVal value As Boolean)
                _autoUpdateTotalSummary = value
                If value Then owner.SummariesChanged()
            End Set
        End Property
    End Class

    Public Class ViewOptionsFilter
        Public Property AllowFilterEditor As Boolean = True
    End Class

    Public Class ViewOptionsCustomization
        Public Property AllowFilter As Boolean = True
    End Class

    Public Class ViewOptionsSelection
        Private ReadOnly owner As ColumnView
        Private _multiSelect As Boolean

        Friend Sub New(ByVal owner As ColumnView)
            Me.owner = owner
        End Sub

        Public Property MultiSelect As Boolean
            Get
                Return _multiSelect
            End Get
            Set(ByVal value As Boolean)
                _multiSelect = value : owner.OptionsChanged()
            End Set
        End Property

        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class ViewOptionsPrint
        ''' <summary>False: exported columns keep their widths.</summary>
        Public Property AutoWidth As Boolean = True
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class RowObjectEventArgs
        Inherits EventArgs

        Public Sub New(ByVal row As Object)
            Me.Row = row
        End Sub

        ''' <summary>The row (a DataRowView).</summary>
        Public ReadOnly Property Row As Object
    End Class

    Public Class ValidateRowEventArgs
        Inherits RowObjectEventArgs

        Public Sub New(ByVal row As Object)
            MyBase.New(row)
        End Sub

        Public Property Valid As Boolean = True
        Public Property ErrorText As String = ""
    End Class

    Public Class CustomColumnDataEventArgs
        Inherits EventArgs

        Public Sub New(ByVal column As GridColumn, ByVal rowHandle As Integer, ByVal isGetData As Boolean, ByVal value As Object)
            Me.Column = column
            Me.RowHandle = rowHandle
            Me.IsGetData = isGetData
            Me.Value = value
        End Sub

        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property IsGetData As Boolean
        Public Property Value As Object
    End Class

    Public Class RowCellCustomDrawEventArgs
        Inherits EventArgs
    End Class

End Namespace
