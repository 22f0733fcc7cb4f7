' Keeps each address book entry's online state current by pinging it on a timer and showing the
' result in the main form's list. A timer tick is moved onto the UI thread, which copies the list
' items and hands them to PingAllAddressBookEntries. That method stops the timer, deals the
' entries round-robin to a capped number of background threads and starts them. Each worker pings
' its entries and sends any status change back through ChangeStatus, while counting finished items
' in a shared counter. The worker that sees the count reach the total clears FirstCheck and
' restarts the timer, so rounds never overlap.
Imports System.Timers
Imports System.Threading

Namespace Core
Friend Class Ping

	''' <summary>
	''' Pairs one worker thread with the list items it will check. ListItems starts empty so items
	''' can be added before the thread is started.
	''' </summary>
	Private Class UpdateThread

		Public Sub New()
			ListItems = New List(Of System.Windows.Forms.ListViewItem)
		End Sub

		Friend Thread As Thread
		Friend ListItems As List(Of System.Windows.Forms.ListViewItem)
	End Class

	Private Shared WithEvents PingTimer As New Timers.Timer
	''' <summary>
	''' Workers read this before each entry. When it is True a worker returns at once, skipping its
	''' remaining items and the timer restart.
	''' </summary>
	Private Shared BailOut As Boolean
	''' <summary>
	''' Stays True until the first complete round ends. While it is set, ChangeStatus sets icons but
	''' shows no popup.
	''' </summary>
	Friend Shared FirstCheck As Boolean = True
	Private Delegate Sub ChangeStatusCallBack(ByRef entry As WakeOnLanEX.Types.AddressBookEntry, ByVal status As Enumerations.ConnectionStatus)
	Private Delegate Sub PingAllAddressBookEntriesCallBack(ByVal lvItems As List(Of System.Windows.Forms.ListViewItem))
	Private Delegate Sub PingTimerCallBack(ByVal sender As Object, ByVal e As Timers.ElapsedEventArgs)
	Private Delegate Function AddressBookEntryConnectionStatusCallBack(ByRef addressBookEntry As WakeOnLanEX.Types.AddressBookEntry) As Enumerations.ConnectionStatus

	Friend Shared Sub StartTimer()
		Ping.PingTimer.Enabled = True
	End Sub

	Friend Shared Sub StopTimer()
		Ping.PingTimer.Enabled = False
	End Sub

	''' <summary>
	''' Small values are taken as seconds and larger ones as milliseconds. For example, 0 becomes
	''' 5000 ms, 30 becomes 30000 ms, and 1500 stays 1500 ms.
	''' </summary>
	Friend Shared Sub SetupTimer(ByVal interval As Integer)
		If interval = 0 Then interval = 5 * 1000
		If interval < 1000 Then interval *= 1000
		Ping.PingTimer.Interval = interval
	End Sub

	Friend Shared Sub PingTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles PingTimer.Elapsed
		' Elapsed is raised on a pool thread. The call is re-queued on the form's thread because
		' the ListView may only be read there.
		If Common.Forms.Main.InvokeRequired Then
			Dim CallBack As New PingTimerCallBack(AddressOf PingTimer_Elapsed)
			Common.Forms.Main.BeginInvoke(CallBack, New Object() {sender, e})
			Exit Sub
		End If

		' Copies the items so that the workers never enumerate the ListView's own collection.
		Dim Items As New List(Of System.Windows.Forms.ListViewItem)
		For Each item As System.Windows.Forms.ListViewItem In Common.Forms.Main.lvwAddressBook.Items
			Items.Add(item)
		Next

		PingAllAddressBookEntries(Items)
	End Sub

	' Ping all of the address book entries.
	Friend Shared Sub PingAllAddressBookEntries(ByVal lvItems As System.Collections.Generic.List(Of System.Windows.Forms.ListViewItem))
		If Common.Forms.Main.InvokeRequired Then
			Dim CallBack As New PingAllAddressBookEntriesCallBack(AddressOf PingAllAddressBookEntries)
			Common.Forms.Main.BeginInvoke(CallBack, New Object() { _
				lvItems _
				})
			Exit Sub
		End If

		' Stopped so that no second round starts while this one runs. The last worker to finish
		' turns the timer back on.
		StopTimer()

		' Both counters are reset before any worker exists, so no increment from this round can be
		' lost.
		PingItemsChecked = 0
		PingItemsToCheck = 0

		Dim workerItem As UpdateThread
		Dim CurrentThread As Integer = 0

		' The empty-list exit below comes after StopTimer, so a round with no items leaves the
		' timer stopped.
		Dim MaxThreads As Integer = Common.Settings.Main.Network.PingAddressBookEntriesThreads

		' Cancel if there are no items.
		If lvItems.Count <= 0 Then Exit Sub

		' Make sure we are not running too many threads.
		If MaxThreads > lvItems.Count Then
			' One thread per item at most; for example, 4 configured threads and 3 items gives 3
			' threads.
			MaxThreads = lvItems.Count
		End If

		' Setup our threads.
		PingWorkers = New List(Of UpdateThread)(MaxThreads - 1)
		' Background threads do not keep the process alive, and below-normal priority keeps the UI
		' responsive.
		For i As Integer = 0 To MaxThreads - 1
			workerItem = New UpdateThread
			workerItem.Thread = New Thread(AddressOf Ping.doPingAllAddressBookEntries)
			With workerItem
				.Thread.Name = "Ping Checker #" & i.ToString
				.Thread.Priority = System.Threading.ThreadPriority.BelowNormal
				.Thread.IsBackground = True
			End With
			PingWorkers.Add(workerItem)
		Next

		Dim abe As WakeOnLanEX.Types.AddressBookEntry
		For Each lvItem As System.Windows.Forms.ListViewItem In lvItems
			If TypeOf lvItem.Tag Is WakeOnLanEX.Types.AddressBookEntry Then
				abe = DirectCast(lvItem.Tag, WakeOnLanEX.Types.AddressBookEntry)
				If abe IsNot Nothing Then

					' Deals entries round-robin. With 3 threads and 7 entries, the workers get 3,
					' 2 and 2 items.
					If CurrentThread = MaxThreads Then
						CurrentThread = 0
					End If

					PingWorkers(CurrentThread).ListItems.Add(lvItem)


					CurrentThread += 1
					' Only items tagged with an AddressBookEntry are dealt and counted. The total
					' therefore matches what the workers will count.
					PingItemsToCheck += 1
				End If
			End If
		Next

		' Reset before any thread starts, so a bail-out left over from an earlier round cannot
		' stop this one.
		BailOut = False

		' Start our work.
		For Each workerItem In PingWorkers
			' A worker that got no items is never started. This happens when fewer entries qualify
			' than there are threads.
			If workerItem.ListItems.Count > 0 Then
				workerItem.Thread.Start(workerItem.ListItems)
			End If
		Next
		' Clear our work items.
		PingWorkers.Clear()
	End Sub

	Private Shared PingWorkers As List(Of UpdateThread)
	Private Shared PingItemsToCheck As Integer
	Private Shared PingItemsChecked As Integer

	''' <summary>
	''' Runs on a worker thread. An entry with AutoPing and an IP gets its ping result. One with
	''' AutoPing but no IP gets Error, and one without AutoPing gets Unknown. Only a real change is
	''' stored and sent to the UI.
	''' </summary>
	Private Shared Sub doPingAllAddressBookEntries(ByVal items As List(Of System.Windows.Forms.ListViewItem))
		Dim abe As WakeOnLanEX.Types.AddressBookEntry
		Dim newStatus As Enumerations.ConnectionStatus = WakeOnLanEX.Enumerations.ConnectionStatus.Unknown

		For Each lvItem As System.Windows.Forms.ListViewItem In items
			If lvItem.Tag IsNot Nothing Then
				abe = DirectCast(lvItem.Tag, WakeOnLanEX.Types.AddressBookEntry)

				If TypeOf abe Is WakeOnLanEX.Types.AddressBookEntry Then

					If BailOut Then Exit Sub

					If abe.AutoPing Then
						If abe.IP IsNot Nothing AndAlso abe.IP.Length > 0 Then
							' Check status.

							newStatus = Ping.AddressBookEntryConnectionStatus(abe)
							' Sending only changes stops repeated icons, popups and events while a
							' host keeps the same state.
							If newStatus <> abe.ConnectionStatus Then
								abe.ConnectionStatus = newStatus

								Dim callBack As New ChangeStatusCallBack(AddressOf Ping.ChangeStatus)

								Try
									' Invoke blocks the worker until the UI has applied the
									' change. Exceptions from it, such as when the form is
									' closing, are swallowed.
									Common.Forms.Main.Invoke(callBack, New Object() { _
										abe, _
										newStatus _
										})
								Catch ex As Exception
								End Try
							End If
						Else
							' Error
							If Not abe.ConnectionStatus = WakeOnLanEX.Enumerations.ConnectionStatus.Error Then
								abe.ConnectionStatus = WakeOnLanEX.Enumerations.ConnectionStatus.Error
								Dim callBack As New ChangeStatusCallBack(AddressOf Ping.ChangeStatus)

								Try
									Common.Forms.Main.Invoke(callBack, New Object() { _
										abe, _
										WakeOnLanEX.Enumerations.ConnectionStatus.Error _
										})
								Catch ex As Exception
								End Try
							End If
						End If
					Else
						' An entry that is not pinged goes back to Unknown once, and keeps that status.
						If Not abe.ConnectionStatus = WakeOnLanEX.Enumerations.ConnectionStatus.Unknown Then
							newStatus = WakeOnLanEX.Enumerations.ConnectionStatus.Unknown
							abe.ConnectionStatus = newStatus
							Dim callBack As New ChangeStatusCallBack(AddressOf Ping.ChangeStatus)

							Try
								Common.Forms.Main.Invoke(callBack, New Object() { _
									abe, _
									newStatus _
									})
							Catch ex As Exception
							End Try
						End If
					End If

					' Cleared after the entry's first pass, whatever status came out of it.
					If abe.FirstPingCheck Then
						abe.FirstPingCheck = False
					End If
				End If

			End If

			' Counts every item, even one whose Tag is Nothing. Interlocked is used because
			' several workers add to the same field.
			Threading.Interlocked.Add(PingItemsChecked, 1)
		Next

		' Only a worker whose last increment reaches the total restarts the timer. Re-enabling it
		' twice has no further effect. The first round after a Display only sets the icons; from
		' then on a change pops up.
		If PingItemsChecked >= PingItemsToCheck Then
			FirstCheck = False
			StartTimer()
		End If
	End Sub

	' Gets the status of an address book entry.
	<DebuggerStepThrough()> _
	Friend Shared Function AddressBookEntryConnectionStatus(ByRef addressBookEntry As WakeOnLanEX.Types.AddressBookEntry) As WakeOnLanEX.Enumerations.ConnectionStatus
		' Success maps to Online, and TimedOut or DestinationHostUnreachable map to Offline. Any
		' other reply is Error. An exception from Send, such as an unresolvable host, gives
		' FatalError. The Ping object is disposed on every path.
		Dim Pinger As New System.Net.NetworkInformation.Ping()
		Dim reply As System.Net.NetworkInformation.PingReply = Nothing

		Try
			reply = Pinger.Send(addressBookEntry.IP, Common.Settings.Main.Network.PingAddressBookEntriesTimeOut)
		Catch ex As Exception
			Pinger.Dispose()
			Return Enumerations.ConnectionStatus.FatalError
		End Try

		Select Case reply.Status
			Case System.Net.NetworkInformation.IPStatus.Success
				Pinger.Dispose()
				Return Enumerations.ConnectionStatus.Online
			Case System.Net.NetworkInformation.IPStatus.TimedOut, System.Net.NetworkInformation.IPStatus.DestinationHostUnreachable
				Pinger.Dispose()
				Return Enumerations.ConnectionStatus.Offline
			Case Else
				Pinger.Dispose()
				Return Enumerations.ConnectionStatus.Error
		End Select
	End Function

	' Change an AddressBookEntry's status.
	Friend Shared Sub ChangeStatus(ByRef entry As WakeOnLanEX.Types.AddressBookEntry, ByVal status As Enumerations.ConnectionStatus)
		' Invoke rather than BeginInvoke, so a worker calling this waits until the update is done.
		If Common.Forms.Main.InvokeRequired Then
			Dim CallBack As New ChangeStatusCallBack(AddressOf ChangeStatus)
			Common.Forms.Main.Invoke(CallBack, New Object() { _
				entry, _
				status _
				})
			Exit Sub
		End If

		' The default popup text uses the raw Name. The "<no-name>" substitute is used only in the
		' error texts below.
		Dim popupText As String = entry.Name & " is now " & status.ToString & "."

		Dim displayName As String = entry.Name
		If displayName Is Nothing Then displayName = "<no-name>" Else If displayName.Length = 0 Then displayName = "<no-name>"

		' A status not listed here leaves the current icon unchanged.
		Select Case status
			Case Enumerations.ConnectionStatus.Offline
				entry.ListviewItem.ImageKey = "state_offline"
			Case Enumerations.ConnectionStatus.Online
				entry.ListviewItem.ImageKey = "state_online"
			Case Enumerations.ConnectionStatus.Unknown
				entry.ListviewItem.ImageKey = "state_unknown"
			Case Enumerations.ConnectionStatus.Error
				entry.ListviewItem.ImageKey = "state_error"
			Case Enumerations.ConnectionStatus.FatalError
				entry.ListviewItem.ImageKey = "state_fatalerror"
		End Select

		' No popup is shown while FirstCheck is set, nor when the setting turns popups off.
		If Not FirstCheck AndAlso entry.ShowNotificationOnStatusChange AndAlso Common.Settings.Main.Network.ShowNotificationWindow Then
			If status = WakeOnLanEX.Enumerations.ConnectionStatus.Error Then
				popupText = "Error while pinging " & displayName & "."
			End If

			If status = WakeOnLanEX.Enumerations.ConnectionStatus.FatalError Then
				popupText = "Fatal error while pinging " & displayName & "."
			End If

			Common.Forms.ShowPopup(entry, popupText, entry.ListviewItem.ImageKey)
		End If

		' The status column is written only when a subitem keyed "status" exists. FatalError is
		' shown there as "Unknown host."
		If entry.ListviewItem.SubItems.ContainsKey("status") Then
			Select Case status
				Case Enumerations.ConnectionStatus.FatalError
					entry.ListviewItem.SubItems.Item("status").Text = "Unknown host."
				Case Else
					entry.ListviewItem.SubItems.Item("status").Text = status.ToString & "."
			End Select
		End If

		' Runs on the UI thread after the icon, popup and text have been updated.
		Actions.PerformEvent(entry, status)
	End Sub
End Class
End Namespace
