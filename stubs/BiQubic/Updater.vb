' Stand-in for the maker's BiQubic update checker (BiQubic.Update), which is not to be had. It
' reads the newest version number from <site>/update/<application id>.txt and tells the user.
Imports Microsoft.VisualBasic
Namespace Update
    Public Class Updater
        Private ReadOnly _owner As Form
        Private ReadOnly _applicationId As String
        Private ReadOnly _site As String
        Private ReadOnly _applicationName As String
        Private ReadOnly _currentVersion As String

        Public Sub New(ByVal owner As Form, ByVal applicationId As String, ByVal site As String, ByVal applicationName As String, ByVal currentVersion As String)
            _owner = owner
            _applicationId = applicationId
            _site = site
            _applicationName = applicationName
            _currentVersion = currentVersion
        End Sub

        Public Sub CheckForUpdate()
            Dim address As String = _site.TrimEnd("/"c) & "/update/" & _applicationId & ".txt"
            Dim message As String
            Try
                Dim newest As String
                Using client As New Net.WebClient()
                    newest = client.DownloadString(address).Trim()
                End Using
                If New Version(newest) > New Version(_currentVersion) Then
                    message = "A newer version of " & _applicationName & " is available: v" & newest & " (this is v" & _currentVersion & ")." & vbCrLf & vbCrLf & "Download it from " & _site
                Else
                    message = "You have the newest version of " & _applicationName & " (v" & _currentVersion & ")."
                End If
            Catch ex As Exception
                message = "The check for updates failed." & vbCrLf & vbCrLf & "    URL: " & address & vbCrLf & "    Error: " & ex.Message
            End Try
            MessageBox.Show(_owner, message, "Check for Update", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
    End Class
End Namespace
