' Stand-in for DevExpress.XtraGrid.Localization: the texts of the grid's menus and filter dialogs,
' replaced by setting GridLocalizer.Active to a subclass. Written from the program's callers; the
' ids the program names have their own members, others are passed as numbers.
Namespace DevExpress.XtraGrid.Localization

    Public Enum GridStringId
        CustomFilterDialogCancelButton = 1
        CustomFilterDialogCaption = 2
        CustomFilterDialogConditionBlanks = 3
        CustomFilterDialogConditionEQU = 4
        CustomFilterDialogConditionGT = 5
        CustomFilterDialogConditionGTE = 6
        CustomFilterDialogConditionLT = 7
        CustomFilterDialogConditionLTE = 8
        CustomFilterDialogConditionLike = 9
        CustomFilterDialogConditionNEQ = 10
        CustomFilterDialogConditionNonBlanks = 11
        CustomFilterDialogConditionNotLike = 12
        CustomFilterDialogFormCaption = 13
        CustomFilterDialogOkButton = 14
        CustomFilterDialogRadioAnd = 15
        CustomFilterDialogRadioOr = 16
        CustomizationCaption = 17
        FilterPanelCustomizeButton = 18
        MenuColumnBestFit = 19
        MenuColumnBestFitAllColumns = 20
        MenuColumnColumnCustomization = 21
        MenuColumnFilter = 22
        MenuColumnGroup = 23
        MenuColumnSortAscending = 24
        MenuColumnSortDescending = 25
        MenuColumnUnGroup = 26
        MenuFooterAverage = 27
        MenuFooterCount = 28
        MenuFooterMax = 29
        MenuFooterMin = 30
        MenuFooterNone = 31
        MenuFooterSum = 32
        MenuGroupPanelClearGrouping = 33
        MenuGroupPanelFullCollapse = 34
        MenuGroupPanelFullExpand = 35
        PopupFilterAll = 36
        PopupFilterBlanks = 37
        PopupFilterCustom = 38
        PopupFilterNonBlanks = 39
        ' The column menu's items the program names by number.
        MenuColumnRemoveColumn = 85
        MenuColumnClearSorting = 91
    End Enum

    Public Class GridLocalizer
        Private Shared _active As GridLocalizer

        Public Shared Property Active As GridLocalizer
            Get
                If _active Is Nothing Then _active = New GridLocalizer()
                Return _active
            End Get
            Set(ByVal value As GridLocalizer)
                _active = value
            End Set
        End Property

        ''' <summary>The text of an id: its name, split into words (a column menu's item without "Menu Column").</summary>
        Public Overridable Function GetLocalizedString(ByVal id As GridStringId) As String
            Dim name = id.ToString().Replace("MenuColumn", "")
            Dim sb As New System.Text.StringBuilder()
            For i = 0 To name.Length - 1
                If i > 0 AndAlso Char.IsUpper(name(i)) AndAlso Char.IsLower(name(i - 1)) Then sb.Append(" "c)
                sb.Append(name(i))
            Next
            Return sb.ToString()
        End Function
    End Class

End Namespace
