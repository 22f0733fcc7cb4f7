' Directory helpers that report outcomes as Boolean rather than throwing. IsWritable uses Exists
' and then proves write access by creating, writing and deleting a small test file in the folder.
Imports System.IO

Namespace Helpers

Friend Class Path

    Friend Shared Function CreateDir(ByVal path As String) As Boolean
        Try
            ' An already existing folder counts as success, and any exception gives False.
            If Directory.Exists(path) = False Then Directory.CreateDirectory(path)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

    Friend Shared Function Exists(ByVal path As String) As Boolean
        If path Is Nothing Then Return False
        If path.Length = 0 Then Return False
        Try
            Return System.IO.Directory.Exists(path)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Shared Function IsWritable(ByVal path As String, ByVal applicationName As String) As Boolean
        If path Is Nothing Then Return False
        If path.Length = 0 Then Return False
        If Exists(path) = False Then Return False
        Dim testFile As String = System.IO.Path.Combine(path, "writable.test")
        Try
            ' A leftover test file from an earlier run is removed first; a failure here is ignored
            ' and surfaces in the write below.
            If System.IO.File.Exists(testFile) Then System.IO.File.Delete(testFile)
        Catch ex As Exception
        End Try

        Try
            Dim stwt As System.IO.TextWriter = System.IO.File.CreateText(testFile)
            stwt.WriteLine("This is a test by " & applicationName & " to see if this path is writable.")
            stwt.WriteLine("This file should ordinarily be deleted by the program, but")
            stwt.WriteLine("for some reason it wasn't, so feel free to delete it.")
            stwt.Flush()
            stwt.Close()
            ' A short pause and message pump run before deleting; a failed delete makes the path
            ' count as not writable even though the write worked.
            System.Threading.Thread.Sleep(100)
            System.Windows.Forms.Application.DoEvents()
            System.IO.File.Delete(testFile)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

End Class

End Namespace
