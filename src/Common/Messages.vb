' Tells the user that the application data folder cannot be written to. The text is built with "|"
' markers that become line breaks, so each "||" leaves a blank line between paragraphs. The
' current ApplicationData path is added at the end.
Imports System.Windows.Forms

Namespace Common
	Class Messages
		Friend Shared Sub AppDataDirectoryNotWritable()
			Dim message As String = "The application data directory below is not writable.||If the Portable Mode is enabled and the WoLEX directory is located on non-writable media, or is contained within the Program Files directory in Windows Vista or 7, then this may be the cause of the problem.||There are two ways to fix this...||Move the WoLEX directory to a writable location such as your desktop, run it, disable Portable mode (in the main window's toolbar), exit, then move the directory back to its original location.||Edit the Settings.xml file contained within the WoLEX directory and change PortableMode (within the <Network> tree) to false.||          AppData: " & Locations.Path.ApplicationData
            Msg(message.Replace("|", vbCrLf), "Settings not Savable", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Sub

		''' <summary>
		''' Returns the button the user pressed.
		''' </summary>
		Private Shared Function Msg(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            'Shortcut to invoke a message box
			Return MessageBox.Show(text, caption, buttons, icon)
		End Function

	End Class
End Namespace
