' Stand-in for DevExpress.XtraPrinting.Localization: the preview's localizer, which a program
' replaces by its own subclass. Written from the program's callers (src/Localizers.vb).
Namespace DevExpress.XtraPrinting.Localization

    Public Enum PreviewStringId
        Button_Ok
        Button_Cancel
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
            End Select
            Return id.ToString()
        End Function
    End Class

End Namespace
