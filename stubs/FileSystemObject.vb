' Stand-in for the COM class Scripting.FileSystemObject (Windows Script Runtime), which Mono cannot
' create: CreateObject("Scripting.FileSystemObject") finds this class of the program by its full name.
' Only the member the program calls.
Namespace Global.Scripting
    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function GetBaseName(ByVal Path As String) As String
            Return System.IO.Path.GetFileNameWithoutExtension(Path)
        End Function
    End Class
End Namespace
