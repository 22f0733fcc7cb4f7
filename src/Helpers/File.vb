' Small file and XML helpers that mostly turn failures into return values instead of exceptions.
' Exists guards Move and Delete. Save serializes to a temporary sibling file and only then
' replaces the target, calling Delete on the old copy. Load reads such a file back with
' XmlSerializer and gives the default of T when the file is absent or unreadable.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Namespace Helpers

Friend Class File

    ' Check if the file exists.
	Friend Shared Function Exists(ByVal fileName As String) As Boolean
		' Empty names and paths that FileInfo rejects both count as not existing.
		If fileName Is Nothing OrElse fileName.Length = 0 Then Return False
		Try
			Return New FileInfo(fileName).Exists
		Catch ex As Exception
			Return False
		End Try
	End Function


    ' Move a file.
	Friend Shared Function Move(ByVal source As String, ByVal destination As String) As Boolean
        ' A failed delete is ignored here; File.Move then throws because the destination is still
        ' present, and False is returned.
        If Exists(destination) Then
            ' Delete previous file.
            Try
                System.IO.File.Delete(destination)
            Catch ex As Exception
            End Try
        End If
        Try
            System.IO.File.Move(source, destination)  
            Return True
        Catch ex As Exception
            Return False
        End Try
	End Function


    ' Delete a file.
    Shared Function Delete(ByVal fileName As String, ByVal deleteToRecycleBin As Boolean) As Boolean
        ' A file that is already absent counts as deleted.
        If Exists(fileName) = False Then Return True
        Try
            If deleteToRecycleBin = True Then
                ' Only error dialogs are shown, and a user cancel does not throw.
                My.Computer.FileSystem.DeleteFile(fileName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
            Else
                System.IO.File.Delete(fileName)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ' Load an object from an XML file.
	Public Shared Function Load(Of T)(ByVal fileName As String) As T
		If Not System.IO.File.Exists(fileName) Then Return Nothing
		
		Dim serializer As XmlSerializer
		Try
			serializer = New XmlSerializer(GetType(T))
		Catch ex As Exception
			' Serializer construction errors propagate wrapped, unlike read errors below, which
			' yield Nothing.
			Throw New Exception(ex.Message, ex)
		End Try
		
		Try
			Using reader As New XmlTextReader(fileName)
				' A file containing a DTD fails to read and so yields Nothing.
				reader.DtdProcessing = DtdProcessing.Prohibit
				Return CType(serializer.Deserialize(reader), T)
			End Using
		Catch ex As Exception
			Return Nothing
		End Try
		
	End Function


    ' Save an object to an XML file.
	Public Shared Function Save(ByVal objectToSave As Object, ByVal fileName As String) As String
		If fileName Is Nothing OrElse fileName.Length = 0 Then Throw New Exception("fileName does not contain a valid path and file.")
		
		' Example: settings.xml is first written as settings.bqsxmltemp in the same folder.
		Dim filePath As String = System.IO.Path.ChangeExtension(fileName, ".bqsxmltemp")
		
		Dim serializer As XmlSerializer
		Try
			serializer = New XmlSerializer(objectToSave.GetType)
		Catch ex As Exception
			Throw New Exception(ex.Message, ex)
		End Try
		
		Try
			Using writer As New XmlTextWriter(filePath, System.Text.Encoding.UTF8)
				writer.Formatting = Formatting.Indented
				writer.Indentation = 1
				writer.IndentChar = vbTab
				serializer.Serialize(writer, objectToSave)
			End Using
			' The existing file is removed first because File.Move will not overwrite. Success is
			' signalled by returning Nothing and failure by the exception message.
			If System.IO.File.Exists(fileName) Then
                Delete(fileName, False)
			End If
            System.IO.File.Move(filePath, fileName)
		Catch ex As Exception
			Return ex.Message
		End Try
		
		Return Nothing
	End Function

End Class

End Namespace
