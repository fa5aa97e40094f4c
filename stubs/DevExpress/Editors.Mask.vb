' Stand-in for DevExpress.XtraEditors.Mask: the input mask settings of text editors (a .NET format
' string and its kind), written from the program's designers.
Imports System.ComponentModel

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
        DateTime
        Simple
        RegEx
    End Enum

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType = MaskType.None

        ''' <summary>The value shown with the mask as a .NET format (plain text without one).</summary>
        Friend Function Format(ByVal value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If EditMask <> "" AndAlso TypeOf value Is IFormattable AndAlso Not TypeOf value Is [Enum] Then
                Try
                    Return DirectCast(value, IFormattable).ToString(EditMask, Nothing)
                Catch ex As FormatException
                End Try
            End If
            Return value.ToString()
        End Function
    End Class

End Namespace
