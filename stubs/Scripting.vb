' Stand-in for Microsoft's Scripting runtime (FileSystemObject): only the members that the code calls, handing on to System.IO.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting
    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function FileExists(ByVal path As String) As Boolean
            Return File.Exists(path)
        End Function

        Public Function FolderExists(ByVal path As String) As Boolean
            Return Directory.Exists(path)
        End Function

        Public Sub DeleteFile(ByVal path As String)
            File.Delete(path)
        End Sub

        Public Sub DeleteFolder(ByVal path As String)
            Directory.Delete(path, True)
        End Sub
    End Class

    Public Class FileSystemObjectClass
        Inherits FileSystemObject
    End Class
End Namespace
