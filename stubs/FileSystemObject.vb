' Stand-in for the Windows Scripting Runtime's Scripting.FileSystemObject, which this
' machine has no COM for. CreateObject("Scripting.FileSystemObject") finds this class by its
' ProgId; it holds only the member the programs call.
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function FileExists(ByVal FileSpec As String) As Boolean
        Return System.IO.File.Exists(FileSpec)
    End Function

End Class
