Imports System.Net
Imports System.Net.Sockets
Imports WakeOnLanEX.Common

Public Class ActionTests

    ''' <summary>
    ''' As this test expects, the toolbar acts on checked rows and the context menu on the selected
    ''' row.
    ''' </summary>
    <Fact>
    Public Sub ShutdownRestartAndLogOffRunTheShutdownCommandAgainstTheEntrysIp()
        OnUi(Sub()
                 ' lines is called afresh at each check, so it also sees commands logged after
                 ' this point.
                 Dim lines As Func(Of String()) = StubLog()
                 Dim main As Forms.Main = StartMain({Entry("Alpha", "10.0.0.1", checked:=True), Entry("NoIp", checked:=True), Entry("Off", "10.0.0.3")})
                 main.tbrMain_Action_Shutdown.PerformClick()
                 ' Length = 1 shows that only Alpha produced a command: NoIp was refused and Off
                 ' was not checked.
                 Assert.True(WaitFor(Function() lines().Length = 1))
                 Assert.Equal("Shutdown sent.", Status(main, "Alpha"))
                 Assert.Equal("Invalid IP address.", Status(main, "NoIp"))
                 ' -s shuts down, -m names the target machine, -t 0 means no delay and -c adds a
                 ' comment.
                 Assert.StartsWith("Shutdown.exe -s -m 10.0.0.1 -t 0 -c Performed by Wake On LAN EX v2.00", lines()(0))

                 Row(main, "Off").Selected = True
                 main.ctxAddressBook_Action_Restart.PerformClick()
                 ' After this wait the log must hold exactly two commands, Alpha's shutdown and
                 ' Off's restart.
                 Assert.True(WaitFor(Function() lines().Any(Function(l) l.StartsWith("Shutdown.exe -r -m 10.0.0.3"))))
                 ' The entry without an IP started no command.
                 Assert.Equal(2, lines().Length)
                 main.tbrMain_Action_LogOff.PerformClick()
                 Assert.True(WaitFor(Function() lines().Length = 3))
                 ' -l requests a log-off. Index 2 is the third command logged.
                 Assert.StartsWith("Shutdown.exe -l -m 10.0.0.1", lines()(2))
                 Assert.Equal("Log-off sent.", Status(main, "Alpha"))
             End Sub)
    End Sub

    <Fact>
    Public Sub MessageSendsNetSendToEachRecipientOrItsDomain()
        OnUi(Sub()
                 Dim lines As Func(Of String()) = StubLog()
                 Dim domainEntry As Types.AddressBookEntry = Entry("Beta", "10.0.0.2", checked:=True)
                 domainEntry.UseDomainForMessage = True
                 domainEntry.Domain = "OFFICE"
                 Dim main As Forms.Main = StartMain({Entry("Alpha", "10.0.0.1", checked:=True), domainEntry})
                 ' The handler is registered before the click because the dialog opens during that
                 ' click.
                 WhenShown(Of Forms.Message)(Sub(dialog)
                                                 ' Recipients are the checked entries' names joined
                                                 ' with ", ".
                                                 Assert.Equal("Alpha, Beta", dialog.txtRecipients.Text)
                                                 dialog.txtMessage.Text = "Lunch is ready"
                                                 Assert.True(dialog.cmdSend.Enabled)
                                                 dialog.cmdSend.PerformClick()
                                             End Sub)
                 main.tbrMain_Action_Message.PerformClick()
                 Assert.True(WaitFor(Function() lines().Length = 2))
                 Assert.Contains("Net.exe SEND 10.0.0.1 Lunch is ready", lines())
                 ' Beta has UseDomainForMessage set, so its message goes to /domain:OFFICE rather
                 ' than to its IP.
                 Assert.Contains("Net.exe SEND /domain:OFFICE Lunch is ready", lines())
             End Sub)
    End Sub

    <Fact>
    Public Sub MessageWithoutAnyRecipientIpWarnsAndDisablesSend()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({Entry("NoIp")})
                 Row(main, "NoIp").Selected = True
                 ' Every message box is answered with OK, and its caption is recorded in warnings.
                 Dim warnings As List(Of String) = AnswerMessageBoxes(DialogResult.OK)
                 Dim shown As Forms.Message = Nothing
                 ' The warning comes while the dialog loads; the dialog is read once it has closed.
                 WhenShown(Function(f) TypeOf f Is Forms.Message AndAlso warnings.Count = 1,
                           Sub(dialog)
                               shown = DirectCast(dialog, Forms.Message)
                               dialog.Close()
                           End Sub)
                 main.ctxAddressBook_Action_Message.PerformClick()
                 Assert.Equal({"Send Message"}, warnings.ToArray())
                 ' shown is read only after PerformClick has returned, once the dialog has closed.
                 Assert.False(shown.cmdSend.Enabled)
                 Assert.False(shown.txtMessage.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub WakeUpSendsTheMagicPacketToTheEntrysBroadcastAddress()
        OnUi(Sub()
                 ' Port 0 lets the system choose a free port, which then becomes the target's
                 ' port.
                 Using listener As New UdpClient(New IPEndPoint(IPAddress.Parse("127.255.255.255"), 0))
                     Dim target As Types.AddressBookEntry = Entry("Alpha", checked:=True)
                     target.BroadcastAddress = "127.255.255.255"
                     target.Port = DirectCast(listener.Client.LocalEndPoint, IPEndPoint).Port
                     Dim colons As Types.AddressBookEntry = Entry("Colons", checked:=True)
                     colons.MacID = "00:1A:2B:3C:4D:5E"
                     colons.BroadcastAddress = "127.0.0.1"
                     Dim main As Forms.Main = StartMain({target, colons})

                     ' With a 5000 ms limit, a packet that never arrives makes Receive throw
                     ' instead of hanging the test.
                     listener.Client.ReceiveTimeout = 5000
                     Assert.True(main.tbrMain_Action.Enabled)
                     main.tbrMain_Action.PerformButtonClick()
                     Dim from As IPEndPoint = Nothing
                     Dim packet As Byte() = listener.Receive(from)
                     ' 102 = 6 bytes of 0xFF + 16 repeats of the 6-byte MAC (96 bytes).
                     Assert.Equal(102, packet.Length)
                     Assert.Equal(Enumerable.Repeat(CByte(&HFF), 6), packet.Take(6))
                     ' Alpha's MAC is not set in this test, so these bytes are what Entry gives by
                     ' default.
                     Dim mac As Byte() = {&H0, &H1A, &H2B, &H3C, &H4D, &H5E}
                     Assert.Equal(Enumerable.Repeat(mac, 16).SelectMany(Function(b) b), packet.Skip(6))
                     Assert.Equal("Wake-up sent.", Status(main, "Alpha"))
                     ' The same digits written with colons are refused.
                     Assert.Equal("Invalid MAC ID.", Status(main, "Colons"))
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub WakeUpReportsAMissingOrShortMacId()
        OnUi(Sub()
                 Dim none As Types.AddressBookEntry = Entry("None", checked:=True)
                 none.MacID = ""
                 Dim tooShort As Types.AddressBookEntry = Entry("Short", checked:=True)
                 tooShort.MacID = "00-1A-2B"
                 Dim main As Forms.Main = StartMain({none, tooShort})
                 For Each name As String In {"None", "Short"}
                     ' PerformAction is called directly with one entry at a time, so no menu or
                     ' check box is involved.
                     Core.Actions.PerformAction(Enumerations.ActionType.WakeUp, New List(Of Types.AddressBookEntry) From {DirectCast(Row(main, name).Tag, Types.AddressBookEntry)})
                 Next
                 Assert.Equal("No MAC ID specified.", Status(main, "None"))
                 ' "00-1A-2B" has 8 characters, while a full MAC has 17: 12 hex digits and 5
                 ' separators.
                 Assert.Equal("MAC ID should be 17 chars.", Status(main, "Short"))
             End Sub)
    End Sub

End Class
