Imports WakeOnLanEX.Common

''' <summary>The rules the program rests on: settings, timers, files, portable mode and placeholders.</summary>
Public Class RuleTests

    <Fact>
    Public Sub SettingsLoadTurnsAnOldSecondsTimeoutIntoMillisecondsAndFallsBackOnABrokenFile()
        ' This runs on the test thread; NewDataFolders points the settings file at a fresh temp
        ' folder.
        NewDataFolders()
        Settings.Main = New Types.Settings
        ' A timeout of 3 is read as an old value in seconds and loaded as 3000 ms.
        Settings.Main.Network.PingAddressBookEntriesTimeOut = 3
        Settings.Main.Network.DefaultAction = Enumerations.ActionType.Restart
        Settings.Save()
        Settings.Load()
        Assert.Equal(3000, Settings.Main.Network.PingAddressBookEntriesTimeOut)
        Assert.Equal(Enumerations.ActionType.Restart, Settings.Main.Network.DefaultAction)

        ' A truncated file makes Load fall back to defaults: WakeUp and a 500 ms timeout.
        File.WriteAllText(Locations.File.Settings, "<Settings><Network>")
        Settings.Load()
        Assert.Equal(Enumerations.ActionType.WakeUp, Settings.Main.Network.DefaultAction)
        Assert.Equal(500, Settings.Main.Network.PingAddressBookEntriesTimeOut)
    End Sub

    <Fact>
    Public Sub PingTimerTakesSecondsUnderAThousandAndFiveSecondsForZero()
        ' This is the same timer object that SetupTimer adjusts, read through reflection.
        Dim timer As Timers.Timer = PingTimer()
        ' 0 gives 5000 ms. 30 is under a thousand, so it counts as seconds and gives 30000 ms.
        ' 1500 is taken as milliseconds.
        Core.Ping.SetupTimer(0)
        Assert.Equal(5000.0, timer.Interval)
        Core.Ping.SetupTimer(30)
        Assert.Equal(30000.0, timer.Interval)
        Core.Ping.SetupTimer(1500)
        Assert.Equal(1500.0, timer.Interval)
    End Sub

    <Fact>
    Public Sub FileSaveKeepsTheOldFileWhenWritingFailsAndLoadGivesNothingForABrokenFile()
        Dim folder As String = NewDataFolders()
        Dim book As String = Path.Combine(folder, "book.xml")
        ' Save returns Nothing on success and something non-null when it fails.
        Assert.Null(Helpers.File.Save(New List(Of Types.AddressBookEntry) From {Entry("Old")}, book))
        ' A folder at the temp file's path makes the write fail before book.xml is touched, so the
        ' "Old" list survives.
        Directory.CreateDirectory(Path.ChangeExtension(book, ".bqsxmltemp"))
        Assert.NotNull(Helpers.File.Save(New List(Of Types.AddressBookEntry) From {Entry("New")}, book))
        Assert.Equal("Old", Helpers.File.Load(Of List(Of Types.AddressBookEntry))(book)(0).Name)

        ' Unclosed XML makes Load return Nothing rather than throw.
        File.WriteAllText(book, "<ArrayOfAddressBookEntry><AddressBookEntry>")
        Assert.Null(Helpers.File.Load(Of List(Of Types.AddressBookEntry))(book))
    End Sub

    <Fact>
    Public Sub AddressBookXmlLeavesOutDefaultsAndReadsThemBack()
        Dim folder As String = NewDataFolders()
        Dim book As String = Path.Combine(folder, "book.xml")
        Dim other As Types.AddressBookEntry = Entry("Nine")
        other.Port = 9
        ' Seven keeps the default port 7, while Nine has 9.
        Helpers.File.Save(New List(Of Types.AddressBookEntry) From {Entry("Seven"), other}, book)
        Dim text As String = File.ReadAllText(book)
        Assert.DoesNotContain("<Port>7</Port>", text)
        Assert.Contains("<Port>9</Port>", text)
        Dim loaded As List(Of Types.AddressBookEntry) = Helpers.File.Load(Of List(Of Types.AddressBookEntry))(book)
        Assert.Equal({7, 9}, loaded.Select(Function(e) e.Port).ToArray())
        Assert.Equal("255.255.255.255", loaded(0).BroadcastAddress)
        Assert.True(loaded(0).AutoPing)
        Assert.Equal(Enumerations.ActionType.None, loaded(0).OnOnline)
    End Sub

    <Fact>
    Public Sub PortableModeFollowsTheDataFilesInTheProgramFolderAndDisablingMovesThemBack()
        ' The program folder is empty, so portable mode is off and the data files sit in the
        ' profile folder.
        Dim profile As String = NewDataFolders()
        Assert.False(Settings.PortableMode)
        Assert.Equal(Path.Combine(profile, "Columns.xml"), Locations.File.ColumnSettings)

        ' An address book in the program folder is enough for CheckPortableMode to switch portable
        ' mode on and move every data path there.
        File.WriteAllText(Path.Combine(Locations.Path.Application, "Address Book.xml"), "<ArrayOfAddressBookEntry />")
        Locations.CheckPortableMode()
        Assert.True(Settings.PortableMode)
        Assert.Equal(Path.Combine(Locations.Path.Application, "Custom Actions.xml"), Locations.File.CustomActions)
        Assert.Equal(Path.Combine(Locations.Path.Application, "Columns.xml"), Locations.File.ColumnSettings)

        ' DisablePortableMode moves to the real profile folder, so only the deleting path is taken here.
        Locations.DisablePortableMode(False)
        ' With False, the program-folder copy is deleted, and the paths return to the profile
        ' folder.
        Assert.False(File.Exists(Path.Combine(Locations.Path.Application, "Address Book.xml")))
        Assert.False(Settings.PortableMode)
        Assert.Equal(Path.Combine(profile, "Settings.xml"), Locations.File.Settings)
    End Sub

    <Fact>
    Public Sub InjectCodesFillsEveryPlaceholderFromTheEntry()
        Dim target As Types.AddressBookEntry = Entry("Alpha", "10.0.0.1")
        target.Notes = "rack"
        target.Domain = "OFFICE"
        target.ConnectionStatus = Enumerations.ConnectionStatus.Online
        ' Each placeholder in the pipe-separated template is replaced: status by its enum name,
        ' AutoPing as True, and port and broadcast address by the entry defaults.
        Assert.Equal("10.0.0.1|Alpha|Online|7|rack|255.255.255.255|00-1A-2B-3C-4D-5E|OFFICE|True",
                     Core.Actions.InjectCodes(target, "%ip|%name|%status|%port|%notes|%broadcastaddress|%macid|%domain|%autoping"))
    End Sub

    <Fact>
    Public Sub GradientPanelLeavesWhatAPaintHandlerDrawsOnTop()
        OnUi(Sub()
                 ' This runs on the UI thread; the handler covers the whole 40 by 20 panel in red.
                 Using panel As New Controls.GradientPanel With {.Size = New Drawing.Size(40, 20)}, picture As New Drawing.Bitmap(40, 20)
                     AddHandler panel.Paint, Sub(sender, e) e.Graphics.FillRectangle(Drawing.Brushes.Red, 0, 0, 40, 20)
                     ' DrawToBitmap paints the panel and runs the handler. The centre pixel must
                     ' be red, so the panel's own drawing comes first and does not cover the
                     ' handler's.
                     panel.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, 40, 20))
                     Assert.Equal(Drawing.Color.Red.ToArgb(), picture.GetPixel(20, 10).ToArgb())
                 End Using
             End Sub)
    End Sub

End Class
