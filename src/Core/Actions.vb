' Runs actions against address book entries: user-defined custom actions, which start a program
' after entry placeholders are substituted, and the built-in wake-up, shutdown, restart and
' log-off commands. Custom actions are read from and written to a file, and Display mirrors each
' one into two menus. Clicking a toolbar item acts on checked rows, and clicking an address-book
' menu item acts on selected rows. PerformAction and PerformEvent share one path: a wake-up builds
' a magic packet and broadcasts it over UDP, the other types start an external shutdown tool, and
' each handled row's status cell reports the result. Messages go out through an external command
' or a mailslot helper.
Imports System.Net
Imports System.Net.Sockets

Imports WakeOnLanEX.Common
Imports WakeOnLanEX.Types
Imports WakeOnLanEX.Enumerations
Imports WakeOnLanEX.Helpers

Namespace Core
Friend Class Actions

  ''' <summary>
  ''' Shared list read by Display and by both click handlers. Load assigns a new instance, so a
  ''' reference kept elsewhere goes stale after a reload.
  ''' </summary>
  Friend Shared Custom As New List(Of CustomAction)

  ''' <summary>
  ''' Private constructor: all members are shared, so the class is not created from outside.
  ''' </summary>
  Private Sub New()
  End Sub

  ''' <summary>
  ''' Replaces Custom with the saved list. A Nothing result falls back to an empty list, so later
  ''' loops need no null check.
  ''' </summary>
  Friend Shared Sub Load()
    Custom = File.Load(Of List(Of CustomAction))(Locations.File.CustomActions)
    If Custom Is Nothing Then Custom = New List(Of CustomAction)
  End Sub

  Friend Shared Sub Save()
    File.Save(Custom, Locations.File.CustomActions)
  End Sub

  ''' <summary>
  ''' Rebuilds both custom-action menus from Custom. The toolbar drop-down keeps its last two items,
  ''' so removal stops at Count - 3, and new toolbar items are inserted before those two by index.
  ''' Address-book menu items are appended instead.
  ''' </summary>
  Friend Shared Sub Display()
    ' The first nine actions get Ctrl+1 through Ctrl+9 and later ones get no shortcut.
    Dim KeyCode As Keys = Keys.D1
    Dim ActionIndex As Int32 = 0

    If Forms.Main.tbrMain_Action_Custom.DropDownItems.Count > 2 Then
      ' Runs backwards so removing an item does not shift the indices still to be visited. With 5
      ' items, indices 2, 1 and 0 go and 3 and 4 stay. Each handler is detached before its item is
      ' removed.
      For i As Int32 = Forms.Main.tbrMain_Action_Custom.DropDownItems.Count - 3 To 0 Step -1
        RemoveHandler Forms.Main.tbrMain_Action_Custom.DropDownItems(i).Click, AddressOf ActionClicked
        RemoveHandler Forms.Main.ctxAddressBook_Custom.DropDownItems(i).Click, AddressOf ActionClicked_ViaAddressBook
        Forms.Main.ctxAddressBook_Custom.DropDownItems.RemoveAt(i)
        Forms.Main.tbrMain_Action_Custom.DropDownItems.RemoveAt(i)
      Next
    End If

    ' Each action yields two menu items that share the same CustomAction in Tag, and the click
    ' handlers read the action back from Tag.
    For Each Action As CustomAction In Custom

      Dim tbrMain_Item As New ToolStripMenuItem(Action.Name)
      tbrMain_Item.Tag = Action

      Dim ctxAddressBook_Item As New ToolStripMenuItem(Action.Name)
      ctxAddressBook_Item.Tag = Action

      ' ActionIndex starts at 0, so actions appear in list order ahead of the two kept trailing
      ' items.
      Forms.Main.tbrMain_Action_Custom.DropDownItems.Insert(ActionIndex, tbrMain_Item)
      AddHandler tbrMain_Item.Click, AddressOf ActionClicked

      Forms.Main.ctxAddressBook_Custom.DropDownItems.Add(ctxAddressBook_Item)
      AddHandler ctxAddressBook_Item.Click, AddressOf ActionClicked_ViaAddressBook

      ' Keys.D1 to Keys.D9 are consecutive values, so KeyCode += 1 walks through 1 to 9. The tenth
      ' action has a KeyCode past D9 and takes the Else branch with no shortcut.
      If KeyCode <= Keys.D9 Then
        ' Only the toolbar item carries the shortcut, so one key press starts the action once. It
        ' is set once the item is laid out in its menu: only then does Mono register a shortcut.
        Forms.Main.tbrMain_Action_Custom.DropDown.PerformLayout()
        tbrMain_Item.ShortcutKeys = Keys.Control Or KeyCode
      Else
        tbrMain_Item.ShortcutKeys = Keys.None
        ctxAddressBook_Item.ShortcutKeys = Keys.None
      End If

      ActionIndex += 1
      KeyCode += 1
    Next
    Gui.UpdateCustomActionsAddressBookState()
  End Sub

  ''' <summary>
  ''' Toolbar handler: runs the action once for each checked row. Placeholders in Filename and
  ''' Parameters are filled from that row's entry by InjectCodes, so one action can target each
  ''' entry. A missing file or a start failure is written to that row's status, and the loop goes on
  ''' with the next row.
  ''' </summary>
  Friend Shared Sub ActionClicked(ByVal sender As Object, ByVal e As EventArgs)
    Dim Action As CustomAction = CType(CType(sender, ToolStripMenuItem).Tag, CustomAction)

    If Action Is Nothing Then
      MessageBox.Show("The selection action does not exist.", "Custom Action", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return
    End If

    For Each Entry As AddressBookEntry In AddressBook.List
      If Entry.ListviewItem.Checked Then
        If File.Exists(Action.Filename) Then
          Try
            Process.Start(InjectCodes(Entry, Action.Filename), InjectCodes(Entry, Action.Parameters))
            Entry.ListviewItem.SubItems("status").Text = "Action " & Action.Name & " completed."
          Catch ex As Exception
            Entry.ListviewItem.SubItems("status").Text = "Error: " & ex.Message
          End Try
        Else
          Entry.ListviewItem.SubItems("status").Text = Action.Name & " application missing."
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Same steps as ActionClicked, but it acts on rows selected in the list view rather than checked
  ''' ones, because it serves the address-book context menu.
  ''' </summary>
  Friend Shared Sub ActionClicked_ViaAddressBook(ByVal sender As Object, ByVal e As EventArgs)
    Dim Action As CustomAction = CType(CType(sender, ToolStripMenuItem).Tag, CustomAction)

    If Action Is Nothing Then
      MessageBox.Show("The selection action does not exist.", "Custom Action", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return
    End If

    For Each Entry As AddressBookEntry In AddressBook.List
      If Entry.ListviewItem.Selected Then
        If File.Exists(Action.Filename) Then
          Try
            Process.Start(InjectCodes(Entry, Action.Filename), InjectCodes(Entry, Action.Parameters))
            Entry.ListviewItem.SubItems("status").Text = "Action " & Action.Name & " completed."
          Catch ex As Exception
            Entry.ListviewItem.SubItems("status").Text = "Error: " & ex.Message
          End Try
        Else
          Entry.ListviewItem.SubItems("status").Text = Action.Name & " application missing."
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Runs a built-in action on each entry in customEntries that is checked, or selected when
  ''' selectedListNotChecked is True; all address-book entries are used when customEntries is
  ''' omitted. For each matching entry the status text is chosen first, then the command runs, and
  ''' then the text goes into the row's status cell.
  ''' </summary>
  Friend Shared Sub PerformAction(ByVal actionType As ActionType, Optional ByVal customEntries As List(Of AddressBookEntry) = Nothing, Optional ByVal selectedListNotChecked As Boolean = False)
    Dim actionResult As String = "No action taken."
    Dim actionStatus As String

    If customEntries Is Nothing Then customEntries = AddressBook.List

    For Each Entry As AddressBookEntry In customEntries
      ' Only one rule applies at a time. With selectedListNotChecked False, a row that is checked
      ' but not selected matches and one that is selected but not checked does not; with True it
      ' is the reverse.
      Dim isCheckedItem As Boolean = selectedListNotChecked = False AndAlso Entry.ListviewItem.Checked
      Dim isSelectedItem As Boolean = selectedListNotChecked AndAlso Entry.ListviewItem.Selected

      If isCheckedItem OrElse isSelectedItem Then

        Select Case actionType
          Case ActionType.WakeUp
            actionResult = "Wake-up sent."
          Case ActionType.Shutdown
            ' An empty IP only changes the message here; the same test further down skips the
            ' command.
            If Entry.IP.Length > 0 Then
              actionResult = "Shutdown sent."
            Else
              actionResult = "Invalid IP address."
            End If

          Case ActionType.Restart
            If Entry.IP.Length > 0 Then
              actionResult = "Restart sent."
            Else
              actionResult = "Invalid IP address."
            End If

          Case ActionType.LogOff
            If Entry.IP.Length > 0 Then
              actionResult = "Log-off sent."
            Else
              actionResult = "Invalid IP address."
            End If

        End Select

        ' A wake-up failure is written to this entry's status and ends the whole call, so entries
        ' after it are not processed.
        ' An entry without an IP has only its status set; the command is not run without a target.
        If actionType <> ActionType.WakeUp Then
          If Entry.IP.Length > 0 Then ExecuteShutdownCmd(Entry, actionType)
        Else
          actionStatus = SendWakeUp(Entry)
          If actionStatus <> "OK" Then
            Entry.ListviewItem.SubItems("status").Text = actionStatus
            Exit Sub
          End If
        End If

        ' The status sub-item exists only when the list view has a column named status, because
        ' AddressBook.Display creates one named sub-item per column.
        If Entry.ListviewItem.SubItems.ContainsKey("status") Then
          Entry.ListviewItem.SubItems("status").Text = actionResult
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Runs the action the entry has configured for the new connection status, on that entry alone.
  ''' The one-entry list reaches PerformAction with selectedListNotChecked False, so the action runs
  ''' only if the entry's row is checked. An action of None, or any status other than these three,
  ''' does nothing.
  ''' </summary>
  Friend Shared Sub PerformEvent(ByVal entry As AddressBookEntry, ByVal status As ConnectionStatus)
    Dim List As New List(Of AddressBookEntry)
    List.Add(entry)

    Select Case status
      Case Enumerations.ConnectionStatus.Online
        If entry.OnOnline <> ActionType.None Then PerformAction(entry.OnOnline, List)
      Case Enumerations.ConnectionStatus.Offline
        If entry.OnOffline <> ActionType.None Then PerformAction(entry.OnOffline, List)
      Case Enumerations.ConnectionStatus.Error
        If entry.OnError <> ActionType.None Then PerformAction(entry.OnError, List)
    End Select
  End Sub

  Public Shared Function InjectCodes(ByVal entry As AddressBookEntry, ByVal text As String) As String
    Dim injectedText As String = text
    injectedText = injectedText.Replace("%ip", entry.IP)
    injectedText = injectedText.Replace("%name", entry.Name)
    injectedText = injectedText.Replace("%status", entry.ConnectionStatus.ToString)
    injectedText = injectedText.Replace("%port", entry.Port.ToString)
    injectedText = injectedText.Replace("%notes", entry.Notes)
    injectedText = injectedText.Replace("%broadcastaddress", entry.BroadcastAddress)
    injectedText = injectedText.Replace("%macid", entry.MacID)
    injectedText = injectedText.Replace("%domain", entry.Domain)
    injectedText = injectedText.Replace("%autoping", entry.AutoPing.ToString)

    Return injectedText
  End Function

  ''' <summary>
  ''' Starts the external shutdown tool with no window against the entry's IP. The %TYPE% switch is
  ''' s, r or l depending on the action. A start failure shows a message box and does not update the
  ''' row.
  ''' </summary>
  Private Shared Sub ExecuteShutdownCmd(ByVal entry As AddressBookEntry, ByVal actionType As ActionType)
    Dim ExecutableParams As New ProcessStartInfo()
    Dim Parameters As String = "-%TYPE% -m %IP% -t 0 -c ""Performed by Wake On LAN EX v" & Application.ProductVersion.Substring(0, 4) & ": http://www.toolmaker.example"" -f"

    ExecutableParams.FileName = Locations.Tools.ShutdownCmd

    Select Case actionType
      Case ActionType.Shutdown : Parameters = Parameters.Replace("%TYPE%", "s")
      Case ActionType.Restart : Parameters = Parameters.Replace("%TYPE%", "r")
      Case ActionType.LogOff : Parameters = Parameters.Replace("%TYPE%", "l")
    End Select

    Parameters = Parameters.Replace("%IP%", entry.IP.Replace("""", "").Replace(" ", ""))

    ExecutableParams.Arguments = Parameters
    ExecutableParams.CreateNoWindow = True
    ExecutableParams.WindowStyle = ProcessWindowStyle.Hidden

    Try
      Process.Start(ExecutableParams)
    Catch ex As Exception
      MessageBox.Show("Error launching " & Locations.Tools.ShutdownCmd & vbNewLine & vbNewLine & "  Error: " & ex.Message, "Send Action", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Builds a Wake-on-LAN magic packet for the entry's MAC and sends it by UDP to the entry's
  ''' broadcast address and port. It returns "OK" on success; any other string is an error text for
  ''' the row, and PerformAction stops its whole run on it. The MAC must be 17 characters of
  ''' hyphen-separated hex pairs, such as 00-1A-2B-3C-4D-5E.
  ''' </summary>
  Private Shared Function SendWakeUp(ByVal entry As AddressBookEntry) As String
    Dim msg() As Byte
    Dim i As Int32 = 0

    If entry.MacID.Length = 0 Then Return "No MAC ID specified."
    If entry.MacID.Length <> 17 Then Return "MAC ID should be 17 chars."

    ' Magic Packet: 6 x 0xFF followed by 16 x 6 Bytes in HEX format, into a string of 102 chars or bytes.

    Dim ipe As New System.Net.IPEndPoint(System.Net.IPAddress.Parse(entry.BroadcastAddress), entry.Port)
    ' The socket's address family follows the parsed broadcast address.
    Dim s As New System.Net.Sockets.Socket(ipe.AddressFamily, Net.Sockets.SocketType.Dgram, Net.Sockets.ProtocolType.Udp)

    Dim WoLMacAddress() As Byte = New Byte() {}
    ' Each hyphen-separated piece grows the array by one byte. A colon-separated MAC of the right
    ' length stays a single piece, fails to parse as a byte and returns Invalid MAC ID.
    For Each sHexValue As String In entry.MacID.Split("-"c)
      ReDim Preserve WoLMacAddress(WoLMacAddress.GetUpperBound(0) + 1)
      Try
        ' Try to convert the HEX value into the correct BYTE value
        WoLMacAddress(WoLMacAddress.GetUpperBound(0)) = Byte.Parse(sHexValue, Globalization.NumberStyles.HexNumber)
      Catch ex As Exception
        ' HEX value was invalid, exit sub with error message
        s.Close()
        Return "Invalid MAC ID."
      End Try
    Next

    ' Calculate the byte counts in advance
    Dim byteCountFF As Int32 = 6
    ' The packet is byteCountFF 0xFF bytes followed by addressCount copies of the
    ' byteCountMac-byte address: 6 + 6 * 16 = 102.
    Dim byteCountMac As Int32 = 6
    Dim addressCount As Int32 = 16

    ' Resize the byte array to fit the magic packet and assign correct byte values
    ' ReDim takes the upper bound, hence the - 1.
    ReDim msg(byteCountFF + byteCountMac * addressCount - 1)
    ' This Catch covers the copy, not the parsing. If the MAC yielded fewer than six bytes,
    ' reading WoLMacAddress(j) goes out of range and lands here. Bytes beyond the sixth are
    ' ignored.
    Try
      For i = 0 To byteCountFF - 1
        msg(i) = &HFF
      Next
      For i = 0 To addressCount - 1
        For j As Int32 = 0 To byteCountMac - 1
          ' Copy i starts at 6 + 6 * i: copy 0 fills 6..11 and copy 15 fills 96..101, the last
          ' index of the 102-byte packet.
          msg(byteCountFF + i * byteCountMac + j) = WoLMacAddress(j)
        Next
      Next
    Catch ex As Exception
      ' HEX value was invalid, exit sub with error message
      s.Close()
      Return "Invalid MAC ID."
    End Try

    ' Connect on a UDP socket only fixes the default destination, the entry's broadcast address
    ' on its port; nothing is sent until Send. Without broadcast enabled the system refuses a
    ' broadcast address. Connect fails when no route leads there, so it is tried with the send.
    s.EnableBroadcast = True
    Try
      s.Connect(ipe)
      s.Send(msg, 0, msg.Length, Net.Sockets.SocketFlags.None)
    Catch ex As Exception
      MessageBox.Show("Error sending event. Please make sure that WoLEX has been granted access through any firewalls.", "Event Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
      s.Close()
      Return "Blocked by firewall?"
    End Try
    ' Closed on the success path too, so each return after the socket is created closes it first.
    s.Close()

    Return "OK"
  End Function

  Friend Shared Sub SendMessage(ByVal entry As AddressBookEntry, ByVal message As String)
    Dim ExecutableParams As New ProcessStartInfo()
    Dim Parameters As String = "SEND """ & entry.IP.Replace("""", "") & """ " & message

    ExecutableParams.FileName = Locations.Tools.NetCmd

    If entry.UseDomainForMessage = True Then Parameters = "SEND /domain:""" & entry.Domain.Replace("""", "") & """ " & message

    ExecutableParams.Arguments = Parameters
    ExecutableParams.CreateNoWindow = True
    ExecutableParams.WindowStyle = ProcessWindowStyle.Hidden

    Try
      Process.Start(ExecutableParams)
    Catch ex As Exception
      MessageBox.Show("Error launching " & Locations.Tools.NetCmd & vbNewLine & vbNewLine & "  Error: " & ex.Message, "Send Action", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Try
  End Sub

  ''' <summary>
  ''' Delivers the message through the mailslot helper, addressed by the entry's IP, without
  ''' starting a process.
  ''' </summary>
  Friend Shared Sub SendMessageViaAPI(ByVal entry As AddressBookEntry, ByVal message As String)
    Helpers.Mailslots.SendMessage(entry.IP, message)
  End Sub

End Class
End Namespace
