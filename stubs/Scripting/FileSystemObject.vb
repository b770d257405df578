' Stand-in for the Windows COM object Scripting.FileSystemObject (scrrun.dll, which can't be had
' here): CreateObject("Scripting.FileSystemObject") makes this class; FolderExists asks the file system.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Scripting

    <ComVisible(True), ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        Public Function FolderExists(ByVal FolderSpec As String) As Boolean
            If String.IsNullOrEmpty(FolderSpec) Then Return False
            Return Directory.Exists(FolderSpec) OrElse Directory.Exists(Native(FolderSpec))
        End Function

        ' A Windows path written with backslashes, in this system's form.
        Private Shared Function Native(ByVal p As String) As String
            If Path.DirectorySeparatorChar = "\"c Then Return p
            Return p.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

    End Class

End Namespace
