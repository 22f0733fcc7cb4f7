' Adds, removes and checks a per-user autostart entry under the current user's Run key.
' StartWithWindows writes or deletes the named value and reports success. DoesStartWithWindows
' only checks that a value with that name exists, not what it holds.
Imports Microsoft.Win32

Namespace Helpers

Friend Class Registry

    Friend Shared Function StartWithWindows(ByVal name As String, ByVal fileName As String, ByVal parameters As String, ByVal enable As Boolean) As Boolean
        Dim regkey As Microsoft.Win32.RegistryKey = Nothing
        StartWithWindows = False
        If parameters Is Nothing Then parameters = ""
        Try
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            If enable = True Then
                ' The program path is quoted so spaces survive: app.exe with -min is stored as
                ' "app.exe" -min, and empty parameters leave a trailing space.
                regkey.SetValue(name, """" & fileName & """ " & parameters)
                StartWithWindows = True
            Else
                ' Passing False means a missing value is not an error, so disabling twice still
                ' returns True.
                regkey.DeleteValue(name, False)
                StartWithWindows = True
            End If
        Catch ex As Exception
            ' A missing Run key leaves regkey Nothing, and the resulting exception lands here as
            ' False.
            StartWithWindows = False
        Finally
            If regkey IsNot Nothing Then
                regkey.Close()
            End If
        End Try
    End Function

    Friend Shared Function DoesStartWithWindows(ByVal name As String) As Boolean
        If name Is Nothing Then Return False
        If name.Length = 0 Then Return False
        Dim value As Object = Nothing
        Dim regkey As Microsoft.Win32.RegistryKey = Nothing
        Try
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", False)
            ' Errors, including a missing Run key, are swallowed and read as not registered.
            value = regkey.GetValue(name, Nothing)
        Catch
        Finally
            If regkey IsNot Nothing Then
                regkey.Close()
            End If
        End Try
        Return value IsNot Nothing
    End Function

End Class

End Namespace
