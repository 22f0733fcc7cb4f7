' Shows and hides the main window from the tray menu and keeps parts of the main form in step with
' application state: the portable-mode toolbar icon, the empty address book banner and the custom
' actions menu. Every method works through Forms.Main, so it must already be assigned.
Imports System.Windows.Forms

Namespace Common
	Class Gui

		''' <summary>
		''' Mirrors the visibility chosen by ToggleMainWindow.
		''' </summary>
		Friend Shared IsHidden As Boolean

		''' <summary>
		''' The tray menu text is the only record of the current state: any text other than exactly
		''' "Hide Window" is taken as hidden, so the window is shown.
		''' </summary>
		Friend Shared Sub ToggleMainWindow()
			'Access the main form
            'Toggle the main form's visibility...

			If Forms.Main.ctxNotifyIcon_HideShowWindow.Text = "Hide Window" Then

				Forms.Main.ctxNotifyIcon_HideShowWindow.Text = "Show Window"
				' Minimised before hiding; on the show path the form is shown before being
				' restored to normal.
				Forms.Main.WindowState = FormWindowState.Minimized
                Forms.Main.Hide()
				IsHidden = True

			Else

				Forms.Main.ctxNotifyIcon_HideShowWindow.Text = "Hide Window"
				Forms.Main.Show()
                Forms.Main.WindowState = FormWindowState.Normal
                IsHidden = False

			End If
		End Sub

		Friend Shared Sub DisplayPortableMode()
			'Set portable mode icon
			If Settings.PortableMode = True Then
                Forms.Main.tbrMain_PortableMode.ToolTipText = "Portable Mode is currently Enabled"
				Forms.Main.tbrMain_PortableMode.Image = My.Resources.memorystick
			Else
                Forms.Main.tbrMain_PortableMode.ToolTipText = "Portable Mode is currently Disabled"
				Forms.Main.tbrMain_PortableMode.Image = My.Resources.hard_drive
			End If
			' The toolbar is redrawn so the new image and tooltip appear at once.
			Forms.Main.tbrMain.Refresh()
		End Sub

		Friend Shared Sub DisplayNoEntriesBanner()
            ' For example, with 0 items the banner shows, and with 3 items it is hidden.
            Forms.Main.graNoEntries.Visible = (Forms.Main.lvwAddressBook.Items.Count = 0)
		End Sub

		Friend Shared Sub UpdateCustomActionsAddressBookState()
            ' The menu is visible only when custom actions exist and the menu is enabled in
            ' settings.
            Dim visible As Boolean = (Core.Actions.Custom.Count > 0)
			If Settings.Main.Network.ShowCustomActionsMenu = False Then visible = False
			Forms.Main.ctxAddressBook_Custom.Visible = visible
		End Sub

	End Class
End Namespace
