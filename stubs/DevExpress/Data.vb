' Stand-in for DevExpress.Data: the summary, sort and unbound-column types the grid views of the
' stand-in (Grid*.vb) use. Written from the program's callers.
Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    Public Enum SummaryItemType
        None
        Sum
        Min
        Max
        Count
        Average
        Custom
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

    Public Enum CustomSummaryProcess
        Start
        Calculate
        Finalize
    End Enum

    ''' <summary>One step of a custom summary: Start, then Calculate for each row, then Finalize.</summary>
    Public Class CustomSummaryEventArgs
        Inherits EventArgs

        Public Sub New(ByVal process As CustomSummaryProcess, ByVal rowHandle As Integer, ByVal groupRowHandle As Integer, ByVal isGroupSummary As Boolean, ByVal totalValue As Object)
            Me.SummaryProcess = process
            Me.RowHandle = rowHandle
            Me.GroupRowHandle = groupRowHandle
            Me.IsGroupSummary = isGroupSummary
            Me.TotalValue = totalValue
        End Sub

        Public ReadOnly Property SummaryProcess As CustomSummaryProcess
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property GroupRowHandle As Integer
        Public Property TotalValue As Object

        Public ReadOnly Property IsTotalSummary As Boolean
            Get
                Return Not IsGroupSummary
            End Get
        End Property

        Public ReadOnly Property IsGroupSummary As Boolean
    End Class

End Namespace
