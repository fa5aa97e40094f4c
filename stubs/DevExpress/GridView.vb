' Stand-in for DevExpress.XtraGrid.Views.Grid (the grid view: a column view with footer, format
' conditions, RowCellStyle, custom summaries and the grid's options) and DevExpress.XtraGrid.Views.Card
' (the card view, shown like a grid view). Written from the program's callers.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid

    Public Enum NewItemRowPosition
        None
        Top
        Bottom
    End Enum

    Public Enum DetailExpandButtonMode
        [Default]
        CheckDefaultDetail
    End Enum

    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
    End Enum

    Public Enum GroupFooterShowMode
        Hidden
        VisibleAlways
    End Enum

    Public Class GridView
        Inherits ColumnView

        Private ReadOnly _optionsView As GridOptionsView
        Private ReadOnly _optionsDetail As New GridOptionsDetail()
        Private ReadOnly _appearance As New GridViewAppearances()
        Private ReadOnly _formatConditions As New StyleFormatConditionCollection()
        Private ReadOnly _groupSummary As New GridGroupSummaryItemCollection()

        Public Sub New()
            _optionsView = New GridOptionsView(Me)
            AddHandler _formatConditions.CollectionChanged, Sub(s, e) InvalidateCells()
        End Sub

        Public Event RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs)
        Public Event CustomSummaryCalculate(ByVal sender As Object, ByVal e As DevExpress.Data.CustomSummaryEventArgs)

        Public ReadOnly Property OptionsView As GridOptionsView
            Get
                Return _optionsView
            End Get
        End Property

        Public ReadOnly Property OptionsDetail As GridOptionsDetail
            Get
                Return _optionsDetail
            End Get
        End Property

        Public ReadOnly Property Appearance As GridViewAppearances
            Get
                Return _appearance
            End Get
        End Property

        Public ReadOnly Property FormatConditions As StyleFormatConditionCollection
            Get
                Return _formatConditions
            End Get
        End Property

        Public ReadOnly Property GroupSummary As GridGroupSummaryItemCollection
            Get
                Return _groupSummary
            End Get
        End Property

        Public Property GroupFooterShowMode As GroupFooterShowMode = GroupFooterShowMode.Hidden
        Public Property FocusRectStyle As DrawFocusRectStyle = DrawFocusRectStyle.CellFocus
        Public Property NewItemRowText As String = ""
        Public Property DefaultRelationIndex As Integer

        ''' <summary>A group row's summary for a column (the view makes no groups, so it has no value).</summary>
        Public Function GetRowSummaryItem(ByVal rowHandle As Integer, ByVal column As GridColumn) As DictionaryEntry
            Return New DictionaryEntry(column, Nothing)
        End Function

        ''' <summary>An export of the shown rows through a provider (the file it names).</summary>
        Public Function CreateExportLink(ByVal provider As DevExpress.XtraExport.ExportXlsProvider) As DevExpress.XtraGrid.Export.GridViewExportLink
            Return New DevExpress.XtraGrid.Export.GridViewExportLink(Me, provider)
        End Function

        ''' <summary>A spreadsheet of the shown rows' display texts.</summary>
        Public Sub ExportToXls(ByVal fileName As String)
            ExportToSpreadsheet(fileName, True)
        End Sub

        Friend Overrides Sub OnCustomSummary(ByVal e As DevExpress.Data.CustomSummaryEventArgs)
            RaiseEvent CustomSummaryCalculate(Me, e)
        End Sub

        Friend Overrides Sub StyleCell(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal appearance As AppearanceObject)
            For Each fc As StyleFormatCondition In _formatConditions
                If fc.Column IsNot column Then Continue For
                If fc.Matches(GetRowCellValue(rowHandle, column)) Then
                    If fc.Appearance.Options.UseForeColor Then appearance.ForeColor = fc.Appearance.ForeColor
                    If fc.Appearance.Options.UseBackColor Then appearance.BackColor = fc.Appearance.BackColor
                    If fc.Appearance.Options.UseFont Then appearance.Font = fc.Appearance.Font
                End If
            Next
            RaiseEvent RowCellStyle(Me, New RowCellStyleEventArgs(rowHandle, column, appearance))
        End Sub

        Private Sub InvalidateCells()
            If GridControl IsNot Nothing Then GridControl.Invalidate(True)
        End Sub

        Friend Overrides ReadOnly Property ShowFooter As Boolean
            Get
                Return _optionsView.ShowFooter
            End Get
        End Property

        Friend Overrides ReadOnly Property AllowNewRows As Boolean
            Get
                Return _optionsView.NewItemRowPosition <> NewItemRowPosition.None
            End Get
        End Property

        Friend Overrides ReadOnly Property ColumnAutoWidth As Boolean
            Get
                Return _optionsView.ColumnAutoWidth
            End Get
        End Property

        Friend Overrides ReadOnly Property FilterPanelMode As ShowFilterPanelMode
            Get
                Return _optionsView.ShowFilterPanelMode
            End Get
        End Property

        Friend Overrides ReadOnly Property HeaderAppearance As AppearanceObject
            Get
                Return _appearance.HeaderPanel
            End Get
        End Property

        Friend Overrides ReadOnly Property FooterAppearance As AppearanceObject
            Get
                Return _appearance.FooterPanel
            End Get
        End Property
    End Class

    Public Class GridOptionsView
        Private ReadOnly owner As ColumnView
        Private _showFooter As Boolean
        Private _newItemRowPosition As NewItemRowPosition = NewItemRowPosition.None
        Private _showFilterPanelMode As ShowFilterPanelMode = ShowFilterPanelMode.Default
        Private _columnAutoWidth As Boolean = True

        Friend Sub New(ByVal owner As ColumnView)
            Me.owner = owner
        End Sub

        Public Property ShowFooter As Boolean
            Get
                Return _showFooter
            End Get
            Set(ByVal value As Boolean)
                _showFooter = value : owner.OptionsChanged()
            End Set
        End Property

        ''' <summary>Whether the view has a row for new items (shown at the bottom of the rows).</summary>
        Public Property NewItemRowPosition As NewItemRowPosition
            Get
                Return _newItemRowPosition
            End Get
            Set(ByVal value As NewItemRowPosition)
                _newItemRowPosition = value : owner.OptionsChanged()
            End Set
        End Property

        Public Property ShowFilterPanelMode As ShowFilterPanelMode
            Get
                Return _showFilterPanelMode
            End Get
            Set(ByVal value As ShowFilterPanelMode)
                _showFilterPanelMode = value : owner.OptionsChanged()
            End Set
        End Property

        ''' <summary>Whether the columns share the view's width (their widths are proportions).</summary>
        Public Property ColumnAutoWidth As Boolean
            Get
                Return _columnAutoWidth
            End Get
            Set(ByVal value As Boolean)
                _columnAutoWidth = value : owner.OptionsChanged()
            End Set
        End Property

        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property HeaderFilterButtonShowMode As DevExpress.XtraEditors.Controls.FilterButtonShowMode
    End Class

    Public Class GridOptionsDetail
        Public Property EnableMasterViewMode As Boolean = True
        Public Property AllowZoomDetail As Boolean = True
        Public Property ShowDetailTabs As Boolean = True
        Public Property AllowExpandEmptyDetails As Boolean
        Public Property EnableDetailToolTip As Boolean
        Public Property SmartDetailExpandButtonMode As DetailExpandButtonMode = DetailExpandButtonMode.Default
    End Class

    Public Class GridViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject()
        Public ReadOnly Property FooterPanel As New AppearanceObject()
        Public ReadOnly Property GroupFooter As New AppearanceObject()
        Public ReadOnly Property FocusedRow As New AppearanceObject()
        Public ReadOnly Property HideSelectionRow As New AppearanceObject()
    End Class

    Public Class RowCellStyleEventArgs
        Inherits EventArgs

        Public Sub New(ByVal rowHandle As Integer, ByVal column As GridColumn, ByVal appearance As AppearanceObject)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Appearance = appearance
        End Sub

        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Appearance As AppearanceObject
    End Class

    Public Class InitNewRowEventArgs
        Inherits EventArgs

        Public Sub New(ByVal rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub

        ''' <summary>The handle of the new row.</summary>
        Public ReadOnly Property RowHandle As Integer
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Card

    ''' <summary>A card view: the rows of its source, shown as a grid.</summary>
    Public Class CardView
        Inherits ColumnView
    End Class

End Namespace
