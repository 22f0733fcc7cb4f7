' Holds the paths of the data files and system tools, and moves the data location between the
' user's AppData "WoLEX" folder and the startup folder (portable mode). CheckPortableMode decides
' the mode from which files exist and repoints ApplicationData and the four data file paths.
' InitializeApplicationDataDirectory runs that check and, for an install, creates the AppData
' folder and saves default settings into it. EnablePortableMode copies files into the startup
' folder and DisablePortableMode deletes or moves them back. On failure, both rerun the check so
' the paths match the files on disk.
Imports System.IO
Imports System.Windows.Forms
Imports WakeOnLanEX.Helpers

Namespace Common
    Class Locations
        Friend Class Path
            Friend Shared [Application] As String = System.Windows.Forms.Application.StartupPath
            Friend Shared Windows As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
            ''' <summary>
            ''' Fixed profile location that CheckPortableMode returns to when portable mode is off.
            ''' </summary>
            Friend Shared ApplicationDataOriginal As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WoLEX")

            ''' <summary>
            ''' Starts equal to ApplicationDataOriginal but changes through the ApplicationData
            ''' setter.
            ''' </summary>
            Private Shared _applicationData As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WoLEX")

            ''' <summary>
            ''' The setter repoints only the Settings and AddressBook paths, so CheckPortableMode
            ''' sets all four data file paths itself after assigning it.
            ''' </summary>
            Friend Shared Property ApplicationData() As String
                Get
                    Return _applicationData
                End Get
                Set(ByVal value As String)
                    _applicationData = value
                    Locations.File.Settings = IO.Path.Combine(value, "Settings.xml")
                    Locations.File.AddressBook = IO.Path.Combine(value, "Address Book.xml")
                End Set
            End Property
        End Class

        Friend Class File
            Friend Shared [Application] As String = System.Windows.Forms.Application.ExecutablePath
            ''' <summary>
            ''' These paths are computed once from ApplicationData's starting value, so they point
            ''' into the profile folder until CheckPortableMode or the ApplicationData setter
            ''' reassigns them.
            ''' </summary>
            Friend Shared Settings As String = IO.Path.Combine(Locations.Path.ApplicationData, "Settings.xml")
            Friend Shared ColumnSettings As String = IO.Path.Combine(Locations.Path.ApplicationData, "Columns.xml")
            Friend Shared AddressBook As String = IO.Path.Combine(Locations.Path.ApplicationData, "Address Book.xml")
            Friend Shared CustomActions As String = IO.Path.Combine(Locations.Path.ApplicationData, "Custom Actions.xml")
            ''' <summary>
            ''' Help is kept in the startup folder and is never repointed by CheckPortableMode.
            ''' </summary>
            Friend Shared Help As String = IO.Path.Combine(Locations.Path.Application, "Wake On Lan EX.txt")
        End Class

        Friend Class Tools
            Friend Shared ShutdownCmd As String = IO.Path.Combine(Locations.Path.Windows, "Shutdown.exe")
            Friend Shared NetCmd As String = IO.Path.Combine(Locations.Path.Windows, "Net.exe")
        End Class

        Friend Class Web
            Friend Const Website As String = "http://www.softwarehome.example"
            Friend Const Donate As String = "http://www.softwarehome.example/home/software/donation/"
        End Class


        ''' <summary>
        ''' Passing True skips detection and keeps the current paths. In portable mode it returns
        ''' early, because the data already lives in the startup folder and nothing needs creating.
        ''' </summary>
        Friend Shared Sub InitializeApplicationDataDirectory(Optional ByVal ignorePortableMode As Boolean = False)
            If ignorePortableMode = False Then
                'If the settings or address book exist in the startup path then we are in portable mode...
                CheckPortableMode()
                If Settings.PortableMode = True Then Exit Sub
            End If
            '...otherwise, we are in an install
            '
            'Now we just have to make sure the AppData directory exists in the user's context
            Dim directoryCreated As Boolean
            Try
                If Directory.Exists(Path.ApplicationData) = False Then
                    Directory.CreateDirectory(Path.ApplicationData)
                    directoryCreated = True
                End If
            Catch ex As Exception
                ' The failure is only reported; directoryCreated stays False, so no settings are
                ' saved.
                MessageBox.Show("Couldn't create the following directory:" & vbCrLf & vbTab & Path.ApplicationData, "Application Data", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            Try
                ' Saving only into a freshly created directory writes defaults without overwriting
                ' an existing settings file. Exceptions out of Save are ignored.
                If directoryCreated = True Then
                    Settings.Save()
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Example: a startup folder holding Settings.xml but no Address Book.xml still gives True
        ''' through the Or. File names are taken from the current paths, so they are the same
        ''' whichever folder those paths point to. Any exception counts as not portable.
        ''' </summary>
        Friend Shared Sub CheckPortableMode()
            'Portable mode is determined by the existence of either the
            'Address Book.xml or Settings.xml files in the startup path
            Try
                Settings.PortableMode = (IO.File.Exists(IO.Path.Combine(Path.Application, IO.Path.GetFileName(File.AddressBook))) _
                Or IO.File.Exists(IO.Path.Combine(Path.Application, IO.Path.GetFileName(File.Settings))))
            Catch ex As Exception
                Settings.PortableMode = False
            End Try

            If Settings.PortableMode = True Then
                Locations.Path.ApplicationData = Locations.Path.Application
            Else
                Locations.Path.ApplicationData = Locations.Path.ApplicationDataOriginal
            End If
            Locations.File.Settings = IO.Path.Combine(Locations.Path.ApplicationData, "Settings.xml")
            Locations.File.ColumnSettings = IO.Path.Combine(Locations.Path.ApplicationData, "Columns.xml")
            Locations.File.AddressBook = IO.Path.Combine(Locations.Path.ApplicationData, "Address Book.xml")
            Locations.File.CustomActions = IO.Path.Combine(Locations.Path.ApplicationData, "Custom Actions.xml")
            ' A column editor already made keeps its columns and saves them where the other data files now are.
            If Forms.Main IsNot Nothing AndAlso Forms.Main.ce IsNot Nothing Then Forms.Main.ce = New BiQubic.Controls.ColumnEditor(Forms.Main.lvwAddressBook, Locations.File.ColumnSettings) With {.DefaultColumns = Forms.Main.ce.DefaultColumns}
        End Sub

        ''' <summary>
        ''' Each of the five files is copied only if it exists in the profile folder. The
        ''' two-argument File.Copy throws if the target already exists. Any exception lands in the
        ''' catch, where copies made before it stay in the startup folder and CheckPortableMode
        ''' recomputes the paths from what is now on disk.
        ''' </summary>
        Friend Shared Function EnablePortableMode() As Boolean
            'Take files from Windows user profile and copy to Application startup directory
            Try
                Dim source As String
                source = IO.Path.Combine(Locations.Path.ApplicationDataOriginal, IO.Path.GetFileName(Locations.File.Settings))
                If IO.File.Exists(source) Then IO.File.Copy(source, IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.Settings)))
                source = IO.Path.Combine(Locations.Path.ApplicationDataOriginal, IO.Path.GetFileName(Locations.File.AddressBook))
                If IO.File.Exists(source) Then IO.File.Copy(source, IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.AddressBook)))
                source = IO.Path.Combine(Locations.Path.ApplicationDataOriginal, IO.Path.GetFileName(Locations.File.ColumnSettings))
                If IO.File.Exists(source) Then IO.File.Copy(source, IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.ColumnSettings)))
                source = IO.Path.Combine(Locations.Path.ApplicationDataOriginal, IO.Path.GetFileName(Locations.File.CustomActions))
                If IO.File.Exists(source) Then IO.File.Copy(source, IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.CustomActions)))
                source = IO.Path.Combine(Locations.Path.ApplicationDataOriginal, IO.Path.GetFileName(Locations.File.Help))
                If IO.File.Exists(source) Then IO.File.Copy(source, IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.Help)))

                Return True
            Catch ex As Exception
                CheckPortableMode()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' With False, the four data files at their current paths are deleted and the mode is
        ''' rechecked inside the Try before exiting. With True, each file found in the startup
        ''' folder is moved to the profile folder. Exceptions are ignored either way.
        ''' </summary>
        Friend Shared Sub DisablePortableMode(ByVal updateWindowsProfileWithPortableData As Boolean)
            'Delete or (optionally) move all data from Application directory back 
            'to Windows user profile directory and disable Portable Mode
            Try
                Dim source As String
                Dim destinationDirectory As String

                'Create profile directory...
                destinationDirectory = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "WoLEX")
                ' The profile directory is created first so the moves have a target.
                Helpers.Path.CreateDir(destinationDirectory)

                'Move settings and address book...
                If updateWindowsProfileWithPortableData = False Then
                    Helpers.File.Delete(File.Settings, False)
                    Helpers.File.Delete(File.AddressBook, False)
                    Helpers.File.Delete(File.ColumnSettings, False)
                    Helpers.File.Delete(File.CustomActions, False)
                    CheckPortableMode()
                    Exit Sub
                End If
                ' Destination names are the same literals CheckPortableMode uses to build the
                ' profile paths.
                Dim destinationFile As String
                source = IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.Settings))
                destinationFile = IO.Path.Combine(destinationDirectory, "Settings.xml")
                If IO.File.Exists(source) Then Helpers.File.Move(source, destinationFile)
                source = IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.AddressBook))
                destinationFile = IO.Path.Combine(destinationDirectory, "Address Book.xml")
                If IO.File.Exists(source) Then Helpers.File.Move(source, destinationFile)
                source = IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.ColumnSettings))
                destinationFile = IO.Path.Combine(destinationDirectory, "Columns.xml")
                If IO.File.Exists(source) Then Helpers.File.Move(source, destinationFile)
                source = IO.Path.Combine(Locations.Path.Application, IO.Path.GetFileName(Locations.File.CustomActions))
                destinationFile = IO.Path.Combine(destinationDirectory, "Custom Actions.xml")
                If IO.File.Exists(source) Then Helpers.File.Move(source, destinationFile)

            Catch ex As Exception
            End Try
            ' Once Settings.xml and Address Book.xml are gone from the startup folder, this check
            ' finds no portable files and points every path back to the profile folder.
            CheckPortableMode()
        End Sub

	End Class
End Namespace
