' Stand-in for Scripting.FileSystemObject, the COM file system object of the Windows Script
' Runtime: there is no COM here, and CreateObject makes this class instead. Only the members
' that PDFSplitMerge calls, over System.IO.
Imports System.IO

Namespace Scripting

    Public Class FileSystemObject
        Public Function FileExists(ByVal path As String) As Boolean
            Return File.Exists(path)
        End Function

        ''' <summary>
        ''' force also deletes a read-only file.
        ''' </summary>
        Public Sub DeleteFile(ByVal path As String, ByVal force As Boolean)
            If force Then File.SetAttributes(path, FileAttributes.Normal)
            File.Delete(path)
        End Sub
    End Class

End Namespace
