' The About dialog shows a truncated version number and opens the author's web pages or the local
' data directory through the shell. Each launch is wrapped so that a failure becomes a message box
' giving the target and the error text rather than an exception. Closing the form clears the
' shared Common.Forms.About reference.
Imports WakeOnLanEX.Common
Imports WakeOnLanEX.Common.Locations

Namespace Forms
Friend Class About

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Display version
        labVersion.Text = "v" & Application.ProductVersion.Substring(0, 4)

        ' Check for portable mode
        Gui.DisplayPortableMode()
    End Sub

    Private Sub About_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Unset the About form from the Forms object
        Common.Forms.About = Nothing
    End Sub

    Private Sub lnkDonate_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkDonate.LinkClicked
        Try
            ' Process.Start on a URL hands it to the default browser through the shell.
            Process.Start("http://www.author-site.example/home/software/donation/")
        Catch ex As Exception
            MessageBox.Show("Error launching browser. Please manually type the URL into your browser." & vbCrLf & vbCrLf & _
                                           "    URL: http://www.author-site.example/home/software/donation/" & vbCrLf & _
                                           "    Error: " & ex.Message, "About", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub lnkWebsite_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        Try
            Process.Start("http://www.author-site.example")
        Catch ex As Exception
            MessageBox.Show("Error launching browser. Please manually type the URL into your browser." & vbCrLf & vbCrLf & _
                                           "    URL: http://www.author-site.example" & vbCrLf & _
                                           "    Error: " & ex.Message, "About", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub lnkCheckForUpdate_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkCheckForUpdate.LinkClicked
        ' The updater receives the same four-character truncated version the label shows, not the
        ' full ProductVersion.
        Dim upd As New BiQubic.Update.Updater(Me, "wakeonlanex2", "http://www.author-site.example", "Wake On LAN Ex 2", Application.ProductVersion.Substring(0, 4))
        upd.CheckForUpdate()
    End Sub

    Private Sub lnkOpenDataDirectory_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkOpenDataDirectory.LinkClicked
        Try
            ' Starting a directory path through the shell opens it in Explorer.
            Process.Start(Path.ApplicationData)
        Catch ex As Exception
            MessageBox.Show("There was an error trying to open the WoLEX data directory using Explorer." & vbCrLf & vbCrLf & _
                                            "    Location: " & Path.ApplicationData & vbCrLf & _
                                            "    Error: " & ex.Message, "Data Directory", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
End Namespace
