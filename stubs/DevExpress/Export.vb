' Stand-in for DevExpress.XtraExport (the XLS export provider) and DevExpress.XtraGrid.Export (the
' export link of a grid view). Written from the program's callers: the link writes the view's
' shown rows and visible columns to the provider's file as a SpreadsheetML workbook.
Namespace DevExpress.XtraExport

    ''' <summary>Names the file an export link writes.</summary>
    Public Class ExportXlsProvider
        Public Sub New(ByVal fileName As String)
            Me.FileName = fileName
        End Sub

        Friend ReadOnly Property FileName As String
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Export

    Public Class GridViewExportLink
        Private ReadOnly view As DevExpress.XtraGrid.Views.Base.ColumnView
        Private ReadOnly provider As DevExpress.XtraExport.ExportXlsProvider

        Friend Sub New(ByVal view As DevExpress.XtraGrid.Views.Base.ColumnView, ByVal provider As DevExpress.XtraExport.ExportXlsProvider)
            Me.view = view
            Me.provider = provider
        End Sub

        ''' <summary>True: cells hold their display texts; False: their values (numbers, dates).</summary>
        Public Property ExportCellsAsDisplayText As Boolean = True

        ''' <summary>Writes the file.</summary>
        Public Sub ExportTo(ByVal closeProvider As Boolean)
            view.ExportToSpreadsheet(provider.FileName, ExportCellsAsDisplayText)
        End Sub
    End Class

End Namespace
