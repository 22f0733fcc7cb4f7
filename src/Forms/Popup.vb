' Shows a notification window in the bottom-right corner of the primary screen, tinted by the
' entry's connection status, which closes itself after a configured number of seconds. When the OS
' has menu fading enabled, tmrFade raises opacity until it reaches 0.95 and then starts
' tmrCloseWindow. When tmrCloseWindow ticks, tmrFade fades the window out before closing it.
' Without menu fading, both fades are skipped. Closing clears the shared Common.Forms.Popup
' reference.
Imports WakeOnLanEX.Common
Namespace Forms
Friend Class Popup

	Private FadingIn As Boolean = True
	Private Entry As Types.AddressBookEntry
	Private ImageLogo As Image
	Private DisplayText As String = ""

	Public Sub New(ByVal entry As Types.AddressBookEntry, ByVal displayText As String, ByVal imageKey As String)

		InitializeComponent()

		Me.Entry = entry
		Me.DisplayText = displayText
		Me.ImageLogo = Me.imlImages.Images(imageKey)

	End Sub

	''' <summary>
	''' Returning True lets the popup appear without taking focus from the window the user is
	''' working in.
	''' </summary>
	Protected Overrides ReadOnly Property [ShowWithoutActivation]() As Boolean
		Get
			Return True
		End Get
	End Property

#Region "Events"

	Private Sub Popup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

		' The position uses the working area, so the popup sits 5 pixels clear of the taskbar and
		' the screen edges.
		Me.Location = New Point(System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right - Me.Width - 5, System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height - 5)

		Me.panelBkg.Image = Me.ImageLogo
		Me.panelBkg.Title = Me.DisplayText

		' With no entry, MiddleColor keeps its designer value, and the edge colours below are
		' still derived from it.
		If Me.Entry IsNot Nothing Then
			Select Case Me.Entry.ConnectionStatus
				Case Enumerations.ConnectionStatus.Online
					Me.panelBkg.MiddleColor = Color.FromArgb(64, 200, 64)
				Case Enumerations.ConnectionStatus.Error
					Me.panelBkg.MiddleColor = Color.FromArgb(200, 64, 64)
				Case Enumerations.ConnectionStatus.FatalError
					Me.panelBkg.MiddleColor = Color.FromArgb(128, 32, 32)
				Case Enumerations.ConnectionStatus.Unknown
					Me.panelBkg.MiddleColor = Color.FromArgb(220, 220, 64)
			End Select
		End If
		' The edges are 7% darker than the middle colour, giving the background a horizontal
		' gradient.
		Me.panelBkg.LeftColor = ControlPaint.Dark(Me.panelBkg.MiddleColor, 0.07F)
		Me.panelBkg.RightColor = Me.panelBkg.LeftColor

		' The setting is in seconds, so a value of 5 gives a 5000 ms interval.
		Me.tmrCloseWindow.Interval = (Common.Settings.Main.Network.ShowNotificationInterval * 1000)

		If OSFeature.IsPresent(SystemParameter.MenuFadeEnabled) Then
			Me.FadeIn()
		Else
			Me.tmrCloseWindow.Enabled = True
			Me.WindowState = FormWindowState.Normal
			Me.BringToFront()
		End If

	End Sub

	Private Sub Popup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Common.Forms.Popup = Nothing
	End Sub

#End Region

	Private Sub tmrCloseWindow_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCloseWindow.Tick

		' The timer is disabled first so it cannot tick again while the fade-out is running.
		Me.tmrCloseWindow.Enabled = False

		If OSFeature.IsPresent(SystemParameter.MenuFadeEnabled) Then
			Me.FadeOut()
		Else
			Me.Close()
		End If

	End Sub

	Private Sub FadeIn()
		Me.Opacity = 0
		Me.FadingIn = True
		Me.tmrFade.Enabled = True
	End Sub

	Private Sub FadeOut()
		Me.FadingIn = False
		Me.tmrFade.Enabled = True
	End Sub

	Private Sub tmrFade_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrFade.Tick

		If Me.FadingIn = True Then
			' Stepping by 0.02 from 0 takes about 48 ticks to reach 0.95.
			If Me.Opacity < 0.95F Then
				Me.Opacity += 0.02F
			Else
				Me.tmrFade.Enabled = False
				Me.tmrCloseWindow.Enabled = True
				Me.WindowState = FormWindowState.Normal
				Me.Show()
				Me.Visible = True
			End If
		Else
			If Me.Opacity > 0 Then
				' Fading out is much slower: from 0.95, steps of 0.003 take about 317 ticks.
				Me.Opacity -= 0.003F
			Else
				Me.Opacity = 0
				Me.tmrFade.Enabled = False
				Me.Close()
			End If
		End If

	End Sub

	Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	Private Sub labText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.Close()
	End Sub

	Private Sub panelBkg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panelBkg.Click
		Me.Close()
	End Sub

End Class
End Namespace
