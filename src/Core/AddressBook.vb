' Holds the address book as one shared list with add, remove, file load and file save, and shows
' it in a list view. Display builds one row per entry and links entry and row both ways, through
' the entry's ListviewItem and the row's Tag. It also resets each entry's connection status. The
' actions code reads the rows' checked state, selected state and status cell back through these
' links.
Imports WakeOnLanEX.Types
Imports WakeOnLanEX.Common

Namespace Core
Friend Class AddressBook

  ''' <summary>
  ''' Load replaces this instance, so a reference kept elsewhere goes stale after a reload.
  ''' </summary>
  Friend Shared List As New List(Of AddressBookEntry)

  Friend Shared Sub Add(ByVal addressBookEntry As AddressBookEntry)
    List.Add(addressBookEntry)
  End Sub

  Friend Shared Sub Remove(ByVal addressBookEntry As AddressBookEntry)
    If List.Contains(addressBookEntry) Then
      List.Remove(addressBookEntry)
    End If
  End Sub

  ''' <summary>
  ''' Rebuilds every row from scratch, so each entry's ListviewItem points to a new row afterwards.
  ''' BeginUpdate and EndUpdate hold back redrawing until all rows are added.
  ''' </summary>
  Friend Shared Sub Display(ByVal listView As ListView)
    Dim itemText As String = ""
    Dim subItemName As String = ""

    listView.BeginUpdate()
    listView.Items.Clear()
    Ping.FirstCheck = True

    For Each Entry As AddressBookEntry In List
      Dim NewItem As New ListViewItem()

      NewItem.ImageKey = "state_unknown"

      Entry.ListviewItem = NewItem
      NewItem.Tag = Entry

      Entry.ConnectionStatus = Enumerations.ConnectionStatus.Unknown

      ' A column's lowercased name decides which field its cell shows. A column with an unknown
      ' name gets empty text and an empty name, because both are reset after each column. The
      ' first column fills the row's own text, and the others become named sub-items that the
      ' actions code finds by name, such as status.
      For Each Column As ColumnHeader In listView.Columns
        Dim Item As ListViewItem.ListViewSubItem = Nothing

        ' Set sub-item name and text
        Select Case Column.Name.ToLower
          Case "name" : itemText = Entry.Name : subItemName = Column.Name
          Case "ip" : itemText = Entry.IP : subItemName = Column.Name
          Case "port" : itemText = Entry.Port.ToString : subItemName = Column.Name
          Case "status" : itemText = "Ready." : subItemName = Column.Name
          Case "notes" : itemText = Entry.Notes : subItemName = Column.Name
          Case "broadcastaddress" : itemText = Entry.BroadcastAddress : subItemName = Column.Name
          Case "macid" : itemText = Entry.MacID : subItemName = Column.Name
          Case "domain" : itemText = Entry.Domain : subItemName = Column.Name
          Case "autoping" : itemText = CStr(Entry.AutoPing) : subItemName = Column.Name
        End Select

        ' Create new item for subitem
        If Column.Index > 0 Then
          Item = New ListViewItem.ListViewSubItem(NewItem, itemText)
          Item.Name = subItemName
          NewItem.SubItems.Add(Item)
        Else
          NewItem.Text = itemText
          NewItem.Name = subItemName
        End If

        itemText = "" : subItemName = ""
      Next

      If Not listView.Items.Contains(NewItem) Then listView.Items.Add(NewItem)
      ' Checked once the row is in the list, so that ItemChecked is raised and the Send Action
      ' button follows the checked rows.
      NewItem.Checked = Entry.IsChecked
    Next

    listView.EndUpdate()
    Gui.DisplayNoEntriesBanner()
  End Sub

  Friend Shared Sub Load()
    List = Helpers.File.Load(Of List(Of AddressBookEntry))(Locations.File.AddressBook)
    ' A Nothing result from the loader becomes an empty list, so callers can loop without
    ' checking.
    If List Is Nothing Then List = New List(Of AddressBookEntry)
  End Sub

  Friend Shared Sub Save()
    Helpers.File.Save(List, Locations.File.AddressBook)
  End Sub

End Class
End Namespace
