' Stand-in for DevExpress.XtraPrinting.Localization: the preview's localizer, which a program
' replaces by its own subclass. Written from the program's callers (src/Localizers.vb).
Namespace DevExpress.XtraPrinting.Localization

    ''' <summary>The ids the program answers: the buttons and the preview bar's captions.</summary>
    Public Enum PreviewStringId
        Button_Ok
        Button_Cancel
        Print = 48
        PrintPreview = 49
        ZoomIn = 88
        ZoomOut = 89
        PageSetup = 110
        PageOfPages = 182
        FirstPage = 239
        PreviousPage = 240
        NextPage = 241
        LastPage = 242
        ExportDocument = 253
        SendEmail = 254
        Open = 255
        Save = 256
        Close = 257
    End Enum

    Public Class PreviewLocalizer
        Private Shared _active As PreviewLocalizer

        Public Shared Property Active As PreviewLocalizer
            Get
                If _active Is Nothing Then _active = New PreviewLocalizer()
                Return _active
            End Get
            Set(ByVal value As PreviewLocalizer)
                _active = value
            End Set
        End Property

        Public Overridable Function GetLocalizedString(ByVal id As PreviewStringId) As String
            Select Case id
                Case PreviewStringId.Button_Ok : Return "OK"
                Case PreviewStringId.Button_Cancel : Return "Cancel"
                Case PreviewStringId.Print : Return "Print"
                Case PreviewStringId.PrintPreview : Return "Print Preview"
                Case PreviewStringId.ZoomIn : Return "Zoom In"
                Case PreviewStringId.ZoomOut : Return "Zoom Out"
                Case PreviewStringId.PageSetup : Return "Page Setup"
                Case PreviewStringId.PageOfPages : Return "Page {0} of {1}"
                Case PreviewStringId.FirstPage : Return "First Page"
                Case PreviewStringId.PreviousPage : Return "Previous Page"
                Case PreviewStringId.NextPage : Return "Next Page"
                Case PreviewStringId.LastPage : Return "Last Page"
                Case PreviewStringId.ExportDocument : Return "Export Document..."
                Case PreviewStringId.SendEmail : Return "Send via E-Mail..."
                Case PreviewStringId.Open : Return "Open"
                Case PreviewStringId.Save : Return "Save"
                Case PreviewStringId.Close : Return "Close"
            End Select
            Return id.ToString()
        End Function
    End Class

End Namespace
