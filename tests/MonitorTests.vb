Imports WakeOnLanEX.Common

Public Class MonitorTests

    <Fact>
    Public Sub PingRoundsShowStatusAndPopUpOnlyForLaterChanges()
        OnUi(Sub()
                 ' StubLog points WOLEX_STUB_LOG at a fresh file and returns a reader for its
                 ' lines; the watcher's shutdown command leaves its arguments there.
                 Dim lines As Func(Of String()) = StubLog()
                 Dim watcher As Types.AddressBookEntry = Entry("Watcher", "127.0.0.1", checked:=True)
                 watcher.OnOnline = Enumerations.ActionType.Shutdown
                 ' Ghost's name ends in .invalid, a reserved domain that never resolves, so its
                 ' status becomes Unknown host.
                 Dim main As Forms.Main = StartMain({Entry("Alpha", "127.0.0.1"), Entry("Ghost", "no-such-host.invalid"), watcher},
                                                    Sub(network)
                                                        network.PingAddressBookEntries = True
                                                        ' Both intervals are under a thousand, so they count
                                                        ' as seconds: pings come every 1000 ms, and popups
                                                        ' close after 1000 ms.
                                                        network.PingAddressBookEntriesInterval = 1
                                                        network.ShowNotificationInterval = 1
                                                    End Sub)
                 Assert.True(WaitFor(Function() Status(main, "Alpha") = "Online." AndAlso Status(main, "Ghost") = "Unknown host."))
                 Assert.Equal("state_online", Row(main, "Alpha").ImageKey)
                 ' Results of the first round set the status but raise no popup; FirstCheck turns
                 ' false once that round is done.
                 Assert.True(WaitFor(Function() Not Core.Ping.FirstCheck))
                 Assert.Null(Common.Forms.Popup)
                 ' The watcher came online while checked: its OnOnline action ran.
                 Assert.True(WaitFor(Function() lines().Any(Function(l) l.Contains("-s -m 127.0.0.1"))))

                 ' The row's Tag is the entry itself, so the next round pings the new,
                 ' unresolvable address, and the change from Online raises a popup.
                 DirectCast(Row(main, "Alpha").Tag, Types.AddressBookEntry).IP = "no-such-host.invalid"
                 Assert.True(WaitFor(Function() Common.Forms.Popup IsNot Nothing))
                 Assert.Equal("Fatal error while pinging Alpha.", Common.Forms.Popup.panelBkg.Title)
                 Assert.Equal(1000, Common.Forms.Popup.tmrCloseWindow.Interval)
                 Common.Forms.Popup.Close()

                 ' With notifications off, the change back to Online must show nothing; DoEvents
                 ' gives a stray popup the chance to appear before the check.
                 Settings.Main.Network.ShowNotificationWindow = False
                 DirectCast(Row(main, "Alpha").Tag, Types.AddressBookEntry).IP = "127.0.0.1"
                 Assert.True(WaitFor(Function() Status(main, "Alpha") = "Online."))
                 Application.DoEvents()
                 Assert.Null(Common.Forms.Popup)

                 ' An entry no longer pinged goes back to Unknown and keeps it.
                 DirectCast(Row(main, "Alpha").Tag, Types.AddressBookEntry).AutoPing = False
                 Assert.True(WaitFor(Function() Status(main, "Alpha") = "Unknown."))
                 Assert.Equal(Enumerations.ConnectionStatus.Unknown, DirectCast(Row(main, "Alpha").Tag, Types.AddressBookEntry).ConnectionStatus)
             End Sub)
    End Sub

End Class
