Imports Microsoft.Win32
Imports WakeOnLanEX.Common

Public Class WindowTests

    <Fact>
    Public Sub SettingsAreSavedAndAppliedAndStartWithWindowsWritesTheRunValue()
        OnUi(Sub()
                 ' The Run value is removed first (False means no error if it is absent), so the
                 ' check below sees only what this test writes.
                 Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").DeleteValue("WoLEX", False)
                 Dim main As Forms.Main = StartMain({Entry("Alpha", checked:=True)})
                 ' The Settings dialog is modal, so the handler is queued before the click; it
                 ' edits the Network object in the grid and saves with Button2.
                 WhenShown(Of Forms.Settings)(Sub(dialog)
                                                  Dim network As Types.SettingsClasses.Network = DirectCast(dialog.prpGrid.SelectedObject, Types.SettingsClasses.Network)
                                                  network.DefaultAction = Enumerations.ActionType.Shutdown
                                                  network.ShowMinimiseToTrayButton = False
                                                  network.ShowCustomActionsMenu = False
                                                  dialog.chkStartWithWindows.Checked = True
                                                  dialog.graBottom.Button2.PerformClick()
                                              End Sub)
                 main.tbrMain_Settings.PerformClick()
                 ' The default action is marked in bold on the toolbar, now Shutdown instead of
                 ' WakeUp.
                 Assert.True(main.tbrMain_Action_Shutdown.Font.Bold)
                 Assert.False(main.tbrMain_Action_WakeUp.Font.Bold)
                 Assert.False(main.tbrMain_MinimiseToTray.Visible)
                 ' Available is checked rather than Visible, because Visible on a drop-down item
                 ' reads false whenever its menu is not shown.
                 Assert.False(main.tbrMain_Action_Custom.Available)
                 Assert.Contains("<DefaultAction>Shutdown</DefaultAction>", File.ReadAllText(Locations.File.Settings))
                 Dim run As Object = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("WoLEX")
                 ' The Run value quotes the program path and adds -minimise.
                 Assert.Equal("""" & Locations.File.Application & """ -minimise", run)
             End Sub)
    End Sub

    <Fact>
    Public Sub TrayMenuButtonAndEscapeHideAndShowTheWindowAndExitSaves()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({Entry("Alpha")})
                 ' The tray menu hides the window and the toolbar button shows it; Escape on the
                 ' list hides it, and a left click on the tray icon shows it again. Raise calls
                 ' the protected On... methods.
                 main.ctxNotifyIcon_HideShowWindow.PerformClick()
                 Assert.False(main.Visible)
                 main.tbrMain_MinimiseToTray.PerformClick()
                 Assert.True(main.Visible)
                 Raise(main.lvwAddressBook, "OnKeyUp", New KeyEventArgs(Keys.Escape))
                 Assert.False(main.Visible)
                 Raise(main.NotifyIcon, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                 Assert.True(main.Visible)

                 ' Exit must store the window position as MainX and keep the edited notes;
                 ' deleting the address book first proves that exit writes it anew.
                 main.Left = 40
                 DirectCast(Row(main, "Alpha").Tag, Types.AddressBookEntry).Notes = "changed"
                 File.Delete(Locations.File.AddressBook)
                 main.ctxNotifyIcon_Exit.PerformClick()
                 ' After exit, the form is either disposed or hidden, and the tray icon is gone.
                 Assert.True(main.IsDisposed OrElse Not main.Visible)
                 Assert.False(main.NotifyIcon.Visible)
                 Assert.Contains("<MainX>40</MainX>", File.ReadAllText(Locations.File.Settings))
                 Assert.Equal("changed", SavedBook()(0).Notes)
                 Assert.True(File.Exists(Locations.File.ColumnSettings))

                 ' After portable mode was disabled without copying, the exit saves nothing.
                 main = StartMain({Entry("Alpha")})
                 ' With this flag set, exit writes nothing: the book keeps the empty notes
                 ' StartMain saved, and no column file appears.
                 Settings.DoNotSaveSettingsOnExit = True
                 DirectCast(Row(main, "Alpha").Tag, Types.AddressBookEntry).Notes = "changed"
                 main.ctxNotifyIcon_Exit.PerformClick()
                 Assert.Equal("", SavedBook()(0).Notes)
                 Assert.False(File.Exists(Locations.File.ColumnSettings))
             End Sub)
    End Sub

    <Fact>
    Public Sub StartMinimisedHidesTheWindowToTheTray()
        OnUi(Sub()
                 ' Hiding to the tray happens after Show, so the test waits for it. The tray menu
                 ' then offers Show Window, and clicking it shows the window again.
                 Dim main As Forms.Main = StartMain({}, Sub(network) network.StartMinimised = True)
                 Assert.True(WaitFor(Function() Not main.Visible))
                 Assert.True(Gui.IsHidden)
                 Assert.Equal("Show Window", main.ctxNotifyIcon_HideShowWindow.Text)
                 main.ctxNotifyIcon_HideShowWindow.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub PortableModeCopiesTheProfileToTheProgramFolderAndShowsIt()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({Entry("Alpha")})
                 Assert.Equal("Portable Mode is currently Disabled", main.tbrMain_PortableMode.ToolTipText)
                 ' The answers are queued before the click: Yes confirms the switch and OK closes
                 ' the notice. The captions come back in the order the boxes appeared.
                 Dim asked As List(Of String) = AnswerMessageBoxes(DialogResult.Yes, DialogResult.OK)
                 main.tbrMain_PortableMode.PerformClick()
                 Assert.Equal({"Portable Mode", "Portable Mode Enabled"}, asked.ToArray())
                 ' The profile files are copied to the program folder, and the paths and tooltip
                 ' follow.
                 Assert.True(File.Exists(Path.Combine(Locations.Path.Application, "Address Book.xml")))
                 Assert.True(Settings.PortableMode)
                 Assert.Equal(Path.Combine(Locations.Path.Application, "Settings.xml"), Locations.File.Settings)
                 Assert.Equal("Portable Mode is currently Enabled", main.tbrMain_PortableMode.ToolTipText)
                 ' Closing writes the column layout into the program folder too.
                 main.Close()
                 Assert.True(File.Exists(Path.Combine(Locations.Path.Application, "Columns.xml")))
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndChecksForUpdate()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({})
                 Dim told As List(Of String) = Nothing
                 ' The handler is queued before the click. The update check shows one box,
                 ' captioned Check for Update, which is answered OK.
                 WhenShown(Of Forms.About)(Sub(about)
                                               Assert.Equal("v2.00", about.labVersion.Text)
                                               told = AnswerMessageBoxes(DialogResult.OK)
                                               Raise(about.lnkCheckForUpdate, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(about.lnkCheckForUpdate.Links(0)))
                                               about.Close()
                                           End Sub)
                 main.tbrMain_About.PerformClick()
                 Assert.Equal({"Check for Update"}, told.ToArray())
                 ' Closing About clears the reference the program keeps to it.
                 Assert.Null(Common.Forms.About)
             End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensTheShippedHelpFileOrSaysWhyNot()
        OnUi(Sub()
                 ' The program's folder here is the test runner's: point at the copy shipped beside the tests.
                 Locations.File.Help = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Wake On Lan EX.txt")
                 ' The help file must exist before the click.
                 Assert.True(File.Exists(Locations.File.Help))
                 Dim main As Forms.Main = StartMain({})
                 Dim told As List(Of String) = AnswerMessageBoxes(DialogResult.OK)
                 main.tbrMain_Help.PerformClick()
                 Application.DoEvents()
                 ' Either the file opened with no box, or a box captioned Help said why it could
                 ' not.
                 Assert.True(told.Count = 0 OrElse told(0) = "Help")
             End Sub)
    End Sub

End Class
