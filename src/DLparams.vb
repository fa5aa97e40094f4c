''' <summary>
''' Holds a URL string and a Long value, both set by the constructor and exposed as public fields.
''' </summary>
Public Class DLparams
    Public URL As String
    Public LFD As Long

    Sub New(ByVal sUrl As String, ByVal nLfd As Long)
        URL = sUrl
        LFD = nLfd
    End Sub
End Class
