' Opens the program's secondary windows and keeps each open one in a shared field, so the Show
' methods need Main to be set first because it owns every modal dialog. The entry editor and
' message window are rebuilt on each call. The settings, custom action and about windows are built
' only when their field is empty; otherwise the existing window is brought to the front. The popup
' opens without blocking and only when no popup is already held.
Imports WakeOnLanEX.[Enumerations]
Imports WakeOnLanEX.Types
Imports WakeOnLanEX.Forms

Namespace Common
	Class Forms

		Friend Shared Main As Global.WakeOnLanEX.Forms.Main
		Friend Shared EditEntry As Global.WakeOnLanEX.Forms.EditEntry
		Friend Shared Message As Global.WakeOnLanEX.Forms.Message
		Friend Shared Popup As Global.WakeOnLanEX.Forms.Popup
		Friend Shared Settings As Global.WakeOnLanEX.Forms.Settings
		Friend Shared CustomList As Global.WakeOnLanEX.Forms.CustomActionEditor
		Friend Shared About As Global.WakeOnLanEX.Forms.About

		''' <summary>
		''' The entry is passed ByRef to the editor's constructor, so the editor works on the
		''' caller's variable.
		''' </summary>
		Friend Shared Sub ShowEntryEditor(ByVal editType As EditType, ByRef entry As AddressBookEntry)
			Forms.EditEntry = New Global.WakeOnLanEX.Forms.EditEntry(editType, entry)
			Forms.EditEntry.ShowDialog(Forms.Main)
		End Sub

		Friend Shared Sub ShowMessageEditor(ByVal entries As List(Of Types.AddressBookEntry))
			Forms.Message = New Global.WakeOnLanEX.Forms.Message(entries)
			Forms.Message.ShowDialog(Forms.Main)
		End Sub

		Friend Shared Sub ShowActionEditor()
			If Forms.CustomList Is Nothing Then
				CustomList = New Global.WakeOnLanEX.Forms.CustomActionEditor
				Forms.CustomList.ShowDialog(Forms.Main)
			Else
				Forms.CustomList.BringToFront()
			End If
		End Sub

		Friend Shared Sub ShowSettings()
			If Forms.Settings Is Nothing Then
				Forms.Settings = New Global.WakeOnLanEX.Forms.Settings
				Forms.Settings.ShowDialog(Forms.Main)
			Else
				Forms.Settings.BringToFront()
			End If
		End Sub

		Friend Shared Sub ShowAbout()
			If Forms.About Is Nothing Then
				Forms.About = New Global.WakeOnLanEX.Forms.About
				Forms.About.ShowDialog(Forms.Main)
			Else
				Forms.About.BringToFront()
			End If
		End Sub

		''' <summary>
		''' While the Popup field still holds a form, further calls are ignored and that popup's
		''' text and image stay unchanged.
		''' </summary>
		Friend Shared Sub ShowPopup(ByVal entry As Types.AddressBookEntry, ByVal displayText As String, ByVal imageKey As String)
            If Forms.Popup Is Nothing Then
                Popup = New Global.WakeOnLanEX.Forms.Popup(entry, displayText, imageKey)
                Forms.Popup.Show()
            End If
        End Sub

	End Class
End Namespace
