' Edits the network settings through a property grid bound directly to the live settings object,
' plus a start-with-Windows checkbox. Button2 syncs the registry, saves and applies the settings,
' then closes. Button1 only closes, without saving or applying. Closing clears the shared
' Common.Forms.Settings reference.
Imports WakeOnLanEX.Common
Namespace Forms
Friend Class Settings

	Private Sub Settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.DisplaySettings()
	End Sub

	Private Sub Settings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Common.Forms.Settings = Nothing
	End Sub

	Private Sub graBottom_Button2Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button2Clicked

		'!! Make sure the registry values all still match up !!
		If Helpers.Registry.DoesStartWithWindows("WoLEX") <> Me.chkStartWithWindows.Checked Then
			'The registry values don't match up, so we'll update ours
			Helpers.Registry.StartWithWindows("WoLEX", Common.Locations.File.Application, "-minimise", Me.chkStartWithWindows.Checked)
		End If

		' The stored flag mirrors the checkbox, so it matches the registry state set above.
		Common.Settings.Main.Network.StartWithWindows = Me.chkStartWithWindows.Checked

		Common.Settings.Save()
		Common.Settings.Apply(True)

		Me.Close()

	End Sub

	Private Sub graBottom_Button1Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button1Clicked
		Me.Close()
	End Sub

	Private Sub DisplaySettings()

		Me.prpGrid.SelectedObject = Common.Settings.Main.Network
		' The checkbox is read from the registry rather than the stored setting, so it reflects
		' what Windows will actually do.
		Me.chkStartWithWindows.Checked = Helpers.Registry.DoesStartWithWindows("WoLEX")

	End Sub

End Class
End Namespace
