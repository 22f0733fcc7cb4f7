' Runs the application's main window, which holds the address book list view, its toolbar, its
' context menus and its tray icon. On Load it sets up settings, the column editor, the column
' sorter, the address book entries and the custom actions, in that order, and ends by setting
' UserFired. UserFired keeps list view events raised during that setup from being written back
' into the column editor or the entries. Toolbar and context menu commands pass the checked or
' selected entries to Core.Actions or to dialogs in Common.Forms. FormClosing stops pinging,
' stores the window metrics, saves settings and the address book, and then disposes the column
' editor.
Option Strict On

Imports WakeOnLanEX.Common.Settings

Namespace Forms
Friend Class Main

#Region "Fields"

  ''' <summary>
  ''' Stays False for all of Load and is set True as its last step, so the ColumnWidthChanged and
  ''' ItemChecked events raised while columns and entries are filled in do not update the column
  ''' editor or the entries' IsChecked values. Nothing here sets it back to False.
  ''' </summary>
  Private UserFired As Boolean
  ''' <summary>
  ''' Column editor bound to lvwAddressBook and the column settings file. It is created in Load,
  ''' used by the Columns menu and by width changes, and disposed in FormClosing only when settings
  ''' are being saved.
  ''' </summary>
  Friend ce As BiQubic.Controls.ColumnEditor
  ''' <summary>
  ''' Created in Load after the columns have been displayed, and then used on every column header
  ''' click.
  ''' </summary>
  Private ColumnSorter As WakeOnLanEX.Helpers.Controls.ListViewItemComparer
#End Region

#Region "Events"

 Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

   Me.Text = "WoLEX v" & Application.ProductVersion.Substring(0, 4) & " (Wake On LAN Ex)"
   Me.NotifyIcon.Text = "Wake On LAN Ex"
   ' This global reference is set back to Nothing in FormClosing.
   WakeOnLanEX.Common.Forms.Main = Me ' keep a reference of this form for current instance

   ' configure toolbar (when running on Windows XP/2003)
   If Environment.OSVersion.Version.Major = 5 AndAlso Environment.OSVersion.Version.Minor > 0 Then
     ' Major 5 with Minor above 0 matches versions 5.1 and 5.2 only. 5.0 and all versions from 6
     ' up skip this block, so only those two get the System toolbar style and a toolbar moved up 2
     ' pixels.
     WakeOnLanEX.Common.Settings.Main.Network.ToolbarStyle = WakeOnLanEX.Enumerations.ToolbarStyle.System
     tbrMain.Top -= 2
   End If

   ' ensure that there is an application data directory
   Common.Locations.InitializeApplicationDataDirectory(False)

   ' load settings
   Common.Settings.Load()
   ' Settings must be loaded before the writability check below, because that check reads
   ' SuppressNotWritableWarning from them.
   Common.Settings.Apply(False)

   ' verify whether application data directory is writable
   If Not WakeOnLanEX.Common.Settings.Main.Network.SuppressNotWritableWarning AndAlso Not WakeOnLanEX.Helpers.Path.IsWritable(WakeOnLanEX.Common.Locations.Path.ApplicationData, "WoLEX") Then
     WakeOnLanEX.Common.Messages.AppDataDirectoryNotWritable()
   End If

   ' load column settings
   Try
     ' The column editor gets the list view and the settings file path. Defaults are filled in
     ' before the saved layout is loaded and then displayed. Any exception in these four steps is
     ' caught and ignored, and Load carries on.
     ce = New BiQubic.Controls.ColumnEditor(Me.lvwAddressBook, WakeOnLanEX.Common.Locations.File.ColumnSettings)
     Common.Settings.PopulateDefaultColumns()
     ce.Load(WakeOnLanEX.Common.Locations.File.ColumnSettings)
     ce.DisplayColumns()
   Catch ex As Exception
   End Try
   ' The sorter is created after the columns are displayed, so the sorter is there before any
   ' header click can reach lvwAddressBook_ColumnClick.
   Me.ColumnSorter = New Helpers.Controls.ListViewItemComparer(Me.lvwAddressBook)

   ' load address book
   WakeOnLanEX.Core.AddressBook.Load()
   ' Entries are displayed while UserFired is still False, so check states set during display do
   ' not go back through ItemChecked.
   WakeOnLanEX.Core.AddressBook.Display(Me.lvwAddressBook)

   ' load custom actions
   WakeOnLanEX.Core.Actions.Load()
   WakeOnLanEX.Core.Actions.Display()

   ' indicate whether or not running in portable mode
   Common.Gui.DisplayPortableMode()

   ' determine whether to display main window
   Dim commandLine As String = Environment.CommandLine
   ' Or evaluates all three tests. The command line test is case-insensitive, accepts both
   ' spellings and matches anywhere in the full command line. For example, "WoLEX.exe -Minimize"
   ' matches. The timer then calls ToggleMainWindow once the form has loaded minimized.
   If WakeOnLanEX.Common.Settings.Main.Network.StartMinimised Or commandLine.ToLower.Contains("-minimise") Or commandLine.ToLower.Contains("-minimize") Then
     Me.WindowState = FormWindowState.Minimized
     Me.tmrMinimiseOnStartup.Enabled = True
   End If

   ' ping address book entries if the user has elected to monitor
   If WakeOnLanEX.Common.Settings.Main.Network.PingAddressBookEntries AndAlso WakeOnLanEX.Common.Settings.Main.Network.PingAddressBookEntriesAtStartup Then
     ' Runs only when both ping settings are on. The handler is called directly with Nothing for
     ' its sender and arguments.
     WakeOnLanEX.Core.Ping.PingTimer_Elapsed(Nothing, Nothing) ' start immediate ping evaluation; causes view to update
   End If
   Me.UserFired = True

 End Sub

  Private Sub Main_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize

    ' Runs on every resize, but only when automatic column resizing is turned on.
    If WakeOnLanEX.Common.Settings.Main.Network.AutomaticallyResizeColumns Then BiQubic.Controls.Utilities.ListView.ResizeColumn(Me.lvwAddressBook)

  End Sub

 Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

   ' cancel background jobs
   WakeOnLanEX.Core.Ping.StopTimer()
   ' Hidden here, so that Mono's finalizer does not take the icon out of the tray after the message loop has ended.
   Me.NotifyIcon.Visible = False

   ' close popup dialog (if any)
   If Not WakeOnLanEX.Common.Forms.Popup Is Nothing Then WakeOnLanEX.Common.Forms.Popup.Close()

   ' save settings
   With WakeOnLanEX.Common.Settings.Main
     .WindowMetrics.MainIsHidden = Not Me.Visible
     ' Position and size are stored only in the Normal state, so closing while minimized or
     ' maximized keeps the last normal bounds. MainIsHidden is always stored, so a window closed
     ' from the tray is recorded as hidden.
     If Me.WindowState = FormWindowState.Normal Then
       .WindowMetrics.MainX = Me.Left
       .WindowMetrics.MainY = Me.Top
       .WindowMetrics.MainWidth = Me.Width
       .WindowMetrics.MainHeight = Me.Height
     End If
   End With
   ' The portable mode handler sets DoNotSaveSettingsOnExit when the user declines to copy data.
   ' In that case the restart skips both saves, and also skips the column editor disposal below.
   If Not WakeOnLanEX.Common.Settings.DoNotSaveSettingsOnExit Then
     WakeOnLanEX.Common.Settings.Save()
     WakeOnLanEX.Core.AddressBook.Save()
   End If

   ' dispose of main form reference
   WakeOnLanEX.Common.Forms.Main = Nothing
   ' The column editor saves its layout when disposed: after the settings, and like them only when they are saved.
   If Not WakeOnLanEX.Common.Settings.DoNotSaveSettingsOnExit Then ce.Dispose()
  End Sub

  Private Sub lvwAddressBook_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwAddressBook.ColumnClick
    ' The comparer works out the sort column and direction from the clicked column index.
    Me.ColumnSorter.ColumnClicked(e)
  End Sub

  Private Sub lvwAddressBook_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles lvwAddressBook.ColumnWidthChanged
    ' Changes are ignored during Load. After Load, only columns with a non-empty Name are passed
    ' to the column editor.
    If Me.UserFired Then
      Dim ch As ColumnHeader = Me.lvwAddressBook.Columns.Item(e.ColumnIndex)
      If ch.Name.Length > 0 Then
        ce.UpdateColumn(ch)
      End If
    End If
  End Sub

  ''' <summary>
  ''' tbrMain_RemoveEntry_Click also calls this handler with Nothing arguments. The toolbar button
  ''' state is always recalculated, but the entry update runs only for a real event after Load.
  ''' </summary>
  Private Sub lvwAddressBook_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lvwAddressBook.ItemChecked

    ' enable/disable send action button (tool bar)
    Me.tbrMain_Action.Enabled = Me.lvwAddressBook.CheckedItems.Count > 0

    ' update checked status of add addressbook entry
    If Not e Is Nothing AndAlso Not e.Item Is Nothing AndAlso Me.UserFired Then
      ' Every list item's Tag is expected to hold its AddressBookEntry, and this copies the check
      ' state onto it.
      DirectCast(e.Item.Tag, WakeOnLanEX.Types.AddressBookEntry).IsChecked = e.Item.Checked
    End If
  End Sub

  Private Sub lvwAddressBook_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvwAddressBook.SelectedIndexChanged

    ' enable/disable edit and remove buttons
    Me.tbrMain_EditEntry.Enabled = Me.lvwAddressBook.SelectedItems.Count > 0
    ' Remove follows Edit, so both need at least one selected row.
    Me.tbrMain_RemoveEntry.Enabled = Me.tbrMain_EditEntry.Enabled

    ' enable/disable custom action submenu
    Me.ctxAddressBook_Custom.Enabled = Me.lvwAddressBook.SelectedItems.Count > 0
    ' The Action menu follows the Custom menu, so both also depend on the selection.
    Me.ctxAddressBook_Action.Enabled = Me.ctxAddressBook_Custom.Enabled

  End Sub

  Private Sub lvwAddressBook_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lvwAddressBook.KeyUp

    ' Keys are handled on KeyUp. Ctrl+N checks only the Control modifier. Enter, Delete and Escape
    ' act only when no modifier is held, and they reuse the toolbar buttons through PerformClick.
    Select Case e.KeyCode
      Case Keys.N
        ' add new entry (Ctrl+N)
        If e.Control Then
          Me.tbrMain_AddEntry.PerformClick()
        End If
      Case Keys.Enter
        ' edit selected entry (Enter)
        If Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
          Me.tbrMain_EditEntry.PerformClick()
        End If
      Case Keys.Delete
        ' delete selected entries (Delete)
        If Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
          Me.tbrMain_RemoveEntry.PerformClick()
        End If
      Case Keys.Escape
        ' perform the configured escape key action (Escape)
        If Not e.Alt AndAlso Not e.Control AndAlso Not e.Shift Then
          ' The Escape behaviour comes from the KeyEscape setting.
          WakeOnLanEX.Common.Keyboard.Perform(Common.Settings.Main.Network.KeyEscape)
        End If
    End Select

  End Sub

  Private Sub ctxAddressBook_Selection_All_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Selection_All.Click
    For Each lvi As ListViewItem In Me.lvwAddressBook.Items
      ' Only items that are not yet checked are changed, so ItemChecked fires only for those
      ' items.
      If Not lvi.Checked Then lvi.Checked = True
    Next
  End Sub

  Private Sub ctxAddressBook_Selection_Inverse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Selection_Inverse.Click
    For Each lvi As ListViewItem In Me.lvwAddressBook.Items
      ' Each item flips its own state, so checked items become unchecked and unchecked items
      ' become checked.
      lvi.Checked = Not lvi.Checked
    Next
  End Sub

  Private Sub ctxAddressBook_Selection_None_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Selection_None.Click
    For Each lvi As ListViewItem In Me.lvwAddressBook.Items
      If lvi.Checked Then lvi.Checked = False
    Next
  End Sub

  Private Sub ctxAddressBook_Selection_Online_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Selection_Online.Click
    For Each lvi As ListViewItem In Me.lvwAddressBook.Items
      ' Replaces the whole check state. Entries with any status other than Online, including those
      ' not yet pinged, become unchecked. The Offline item below works the same way for Offline.
      lvi.Checked = DirectCast(lvi.Tag, WakeOnLanEX.Types.AddressBookEntry).ConnectionStatus = Enumerations.ConnectionStatus.Online
    Next
  End Sub

  Private Sub ctxAddressBook_Selection_Offline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Selection_Offline.Click
    For Each lvi As ListViewItem In Me.lvwAddressBook.Items
      lvi.Checked = DirectCast(lvi.Tag, WakeOnLanEX.Types.AddressBookEntry).ConnectionStatus = Enumerations.ConnectionStatus.Offline
    Next
  End Sub

  Private Sub ctxAddressBook_Columns_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Columns.Click
    ' The list is redisplayed only when the column dialog returns OK, so that the entries fill any
    ' columns that were changed.
    If ce.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
      WakeOnLanEX.Core.AddressBook.Display(Me.lvwAddressBook)
    End If
  End Sub

  Private Sub ctxAddressBook_Action_WakeUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Action_WakeUp.Click
    ' Context menu actions pass True as the third argument, while the matching toolbar actions
    ' pass False. What that flag does is handled inside PerformAction.
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.WakeUp, Nothing, True)
  End Sub

  Private Sub ctxAddressBook_Action_LogOff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Action_LogOff.Click
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.LogOff, Nothing, True)
  End Sub

  Private Sub ctxAddressBook_Action_Restart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Action_Restart.Click
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.Restart, Nothing, True)
  End Sub

  Private Sub ctxAddressBook_Action_Shutdown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Action_Shutdown.Click
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.Shutdown, Nothing, True)
  End Sub

  Private Sub ctxAddressBook_Action_Message_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxAddressBook_Action_Message.Click

    ' The context menu message uses the selected rows. The toolbar message below uses the checked
    ' rows instead.
    Dim al As New List(Of WakeOnLanEX.Types.AddressBookEntry)
    For Each lvi As ListViewItem In Me.lvwAddressBook.SelectedItems
      al.Add(DirectCast(lvi.Tag, WakeOnLanEX.Types.AddressBookEntry))
    Next
    WakeOnLanEX.Common.Forms.ShowMessageEditor(al)

  End Sub

  ''' <summary>
  ''' Only a left-button release toggles the window, by reusing the tray menu item.
  ''' </summary>
  Private Sub NotifyIcon_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon.MouseUp

    ' toggle main form on left click of the tray icon
    If e.Button = Windows.Forms.MouseButtons.Left Then Me.ctxNotifyIcon_HideShowWindow.PerformClick()

  End Sub

  Private Sub ctxNotifyIcon_HideShowWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxNotifyIcon_HideShowWindow.Click
    Common.Gui.ToggleMainWindow()
  End Sub

  Private Sub ctxNotifyIcon_Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctxNotifyIcon_Exit.Click
    Me.Close()
  End Sub

  Private Sub tbrMain_AddEntry_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrMain_AddEntry.Click
    ' The ping timer is stopped before the editor opens. Nothing in this handler starts it again.
    Core.Ping.StopTimer()
    Common.Forms.ShowEntryEditor(Enumerations.EditType.AddEntry, Nothing)
  End Sub

  Private Sub tbrMain_EditEntry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrMain_EditEntry.Click

    If Me.lvwAddressBook.SelectedItems.Count > 0 Then
      ' The selected item is remembered before the editor opens. Afterwards the selection is
      ' cleared and that item is selected and focused again, so exactly one row is left
      ' highlighted.
      Dim previousItem As ListViewItem = Me.lvwAddressBook.SelectedItems.Item(0)
      Core.Ping.StopTimer()
      Common.Forms.ShowEntryEditor(Enumerations.EditType.EditEntry, DirectCast(Me.lvwAddressBook.SelectedItems(0).Tag, Types.AddressBookEntry))
      Me.lvwAddressBook.SelectedItems.Clear()
      previousItem.Selected = True
      previousItem.Focused = True
    End If

  End Sub

  Private Sub tbrMain_RemoveEntry_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_RemoveEntry.Click

    ' ensure that there are entries to delete
    If Me.lvwAddressBook.SelectedItems.Count = 0 Then Exit Sub

    ' get list of selected entries
    Dim removeList As String = ""
    ' Each selected entry is listed by its IP, or by its MAC ID when the IP is empty, or by the
    ' placeholder when both are empty. For example, an entry named Office with no IP appears as
    ' "Office: " followed by its MAC ID.
    Dim current As String = ""
    Dim lvi As ListViewItem
    For Each lvi In Me.lvwAddressBook.Items
      If lvi.Selected Then
        Dim abe As Types.AddressBookEntry = DirectCast(lvi.Tag, Types.AddressBookEntry)
        If abe.IP.Length > 0 Then
          current = abe.IP
        Else
          current = abe.MacID
        End If
        If current.Length = 0 Then current = "<no ip or mac id>"
        removeList &= "    " & abe.Name & ": " & current & vbCrLf
      End If
    Next

    ' check with the user whether she really wants to remove the selected entries
    If MessageBox.Show("Are you sure you want to remove the following entries?" & vbCrLf & vbCrLf & removeList, "Remove Selected Entries", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

    ' remove selected entries from address book and list view
    Me.lvwAddressBook.BeginUpdate()
    ' Walking backwards keeps the indices still to be visited valid. With three rows and rows 0
    ' and 1 selected, row 1 is removed first and then row 0. A forward walk would move row 1 down
    ' to index 0 and skip it.
    For i As Integer = Me.lvwAddressBook.Items.Count - 1 To 0 Step -1
      If Me.lvwAddressBook.Items(i).Selected Then
        Dim abe As Types.AddressBookEntry = DirectCast(Me.lvwAddressBook.Items(i).Tag, Types.AddressBookEntry)
        Core.AddressBook.Remove(abe)
        ' The entry is removed from the address book first and from the list view second, so both
        ' stay in step.
        Me.lvwAddressBook.Items(i).Remove()
      End If
    Next
    Me.lvwAddressBook.EndUpdate()

    ' ensure that the "no address book entries" banner is visible if all entries have been deleted
    Common.Gui.DisplayNoEntriesBanner()

    ' handle resultant changes to send action state
    Me.lvwAddressBook_SelectedIndexChanged(Nothing, Nothing)
    ' Passing Nothing relies on the null guard in ItemChecked, so only the Action button's enabled
    ' state is recalculated.
    Me.lvwAddressBook_ItemChecked(Nothing, Nothing)

    ' save address book
    Core.AddressBook.Save()

  End Sub

  Private Sub tbrMain_CustomActions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrMain_CustomActions.Click
    WakeOnLanEX.Common.Forms.ShowActionEditor()
  End Sub

  Private Sub tbrMain_PortableMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrMain_PortableMode.Click

    ' toggle current portable mode status
    If Common.Settings.PortableMode Then

      ' inquire with user about disabling portable mode
      If MessageBox.Show("Portable mode is enabled." & vbCrLf & vbCrLf & _
                         "Any configuration changes made will be saved to the WoLEX application directory as opposed to the current user within the Windows profile." & vbCrLf & vbCrLf & _
                         "Disabling portable mode will cause WoLEX to automatically restart." & vbCrLf & vbCrLf & _
                         "Disable portable mode?", "Portable Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then

        ' inquire with user about copying portable profile configurations
        Dim copyToProfile As Boolean
        If MessageBox.Show("Would you like to update your Windows profile with the data from the portable configuration?", "Portable Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
          copyToProfile = True
        Else
          ' Declining the copy sets this flag, so the closing caused by Restart below does not
          ' write settings, the address book or the column layout.
          Common.Settings.DoNotSaveSettingsOnExit = True
        End If

        ' disable portable mode; prompt user to restart
        Common.Locations.DisablePortableMode(copyToProfile)
        MessageBox.Show("Portable mode has been disabled." & vbCrLf & vbCrLf & _
                        "All configuration changes will now be saved to your Windows user profile." & vbCrLf & vbCrLf & _
                        "WoLEX will now restart...", "Portable Mode", MessageBoxButtons.OK, windows.forms.MessageBoxIcon.Information)
        ' Restart closes this form, so FormClosing runs before the new instance starts. Exit Sub
        ' skips the indicator refresh at the end.
        Application.Restart()
        Exit Sub
      End If

    Else

      ' inquire with user about enabling portable mode
      If MessageBox.Show("Portable mode is disabled." & vbCrLf & vbCrLf & _
                         "Enabling portable mode will cause WoLEX to save any configuration changes to its application directory as opposed to the current user's Windows profile. This will allow WoLEX to work correctly on a portable device." & vbCrLf & vbCrLf & _
                         "Enable portable mode now?", "Portable Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
        ' No restart is needed when enabling. CheckPortableMode runs only when EnablePortableMode
        ' reports success, and a failure only shows the error message.
        If Common.Locations.EnablePortableMode Then
          Common.Locations.CheckPortableMode()
          MessageBox.Show("Portable mode has been enabled." & vbCrLf & vbCrLf & _
                          "All configuration changes will now be reflected within the WoLEX application directory. This mode persists across sessions until it has been disabled.", "Portable Mode Enabled", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
          MessageBox.Show("There was an unknown problem enabling portable mode." & vbCrLf & vbCrLf & _
                          "You can manually enable portable mode by copying the files contained within the WoLEX directory in your profile directory to the WoLEX application directory and restarting WoLEX.", "Portable Mode Failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
      End If

    End If

    ' Reached after enabling, after a failed enable and after the user declines either prompt, so
    ' the indicator always shows the current mode.
    Common.Gui.DisplayPortableMode()

  End Sub

  Private Sub tbrMain_Settings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbrMain_Settings.Click
    WakeOnLanEX.Common.Forms.ShowSettings()
  End Sub

  Private Sub tbrMain_About_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_About.Click
    WakeOnLanEX.Common.Forms.ShowAbout()
  End Sub

  Private Sub tbrMain_Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Help.Click
    Try
      ' The help path is passed to Process.Start. Any exception is shown to the user together with
      ' that path instead of being passed on.
      Process.Start(WakeOnLanEX.Common.Locations.File.Help)
    Catch ex As Exception
      MessageBox.Show("There was a problem launching the help file." & vbCrLf & vbCrLf & _
                      "  File: " & WakeOnLanEX.Common.Locations.File.Help & vbCrLf & _
                      "  Error: " & ex.Message, "Help", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  Private Sub tbrMain_MinimiseToTray_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_MinimiseToTray.Click
    Common.Gui.ToggleMainWindow()
  End Sub

  Private Sub tbrMain_Action_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Action.ButtonClick

    ' The split button's main part reuses the matching menu item through PerformClick. A
    ' DefaultAction other than these four does nothing.
    Select Case Common.Settings.Main.Network.DefaultAction
      Case WakeOnLanEX.Enumerations.ActionType.WakeUp
        Me.tbrMain_Action_WakeUp.PerformClick()
      Case WakeOnLanEX.Enumerations.ActionType.LogOff
        Me.tbrMain_Action_LogOff.PerformClick()
      Case WakeOnLanEX.Enumerations.ActionType.Restart
        Me.tbrMain_Action_Restart.PerformClick()
      Case WakeOnLanEX.Enumerations.ActionType.Shutdown
        Me.tbrMain_Action_Shutdown.PerformClick()
    End Select

  End Sub

  Private Sub tbrMain_Action_Custom_EditList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbrMain_Action_Custom_EditList.Click
    WakeOnLanEX.Common.Forms.ShowActionEditor()
  End Sub

  Private Sub tbrMain_Action_WakeUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Action_WakeUp.Click
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.WakeUp, Nothing, False)
  End Sub

  Private Sub tbrMain_Action_LogOff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Action_LogOff.Click
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.LogOff, Nothing, False)
  End Sub

  Private Sub tbrMain_Action_Restart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Action_Restart.Click
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.Restart, Nothing, False)
  End Sub

  Private Sub tbrMain_Action_Shutdown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Action_Shutdown.Click
    WakeOnLanEX.Core.Actions.PerformAction(Enumerations.ActionType.Shutdown, Nothing, False)
  End Sub

  Private Sub tbrMain_Action_Message_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbrMain_Action_Message.Click
    Dim al As New List(Of WakeOnLanEX.Types.AddressBookEntry)
    For Each lvi As ListViewItem In Me.lvwAddressBook.CheckedItems
      al.Add(DirectCast(lvi.Tag, WakeOnLanEX.Types.AddressBookEntry))
    Next
    WakeOnLanEX.Common.Forms.ShowMessageEditor(al)
  End Sub

  Private Sub tmrMinimiseOnStartup_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrMinimiseOnStartup.Tick
    ' The timer is disabled first, so the window toggle after a minimized start happens only once.
    Me.tmrMinimiseOnStartup.Enabled = False
    Common.Gui.ToggleMainWindow()
  End Sub

#End Region

End Class
End Namespace
