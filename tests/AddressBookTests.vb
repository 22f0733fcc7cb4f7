Imports WakeOnLanEX.Common

Public Class AddressBookTests

    Private Shared Function SavedNames() As String()
        ' Names are returned in the order the entries were saved.
        Return SavedBook().Select(Function(e) e.Name).ToArray()
    End Function

    <Fact>
    Public Sub AddRefusesAnEmptyNameThenListsChecksAndSavesTheEntry()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({})
                 Dim refusals As List(Of String) = Nothing
                 WhenShown(Of Forms.EditEntry)(Sub(editor)
                                                   ' The boxes are answered from inside the editor
                                                   ' handler, before the first save. That save, with an
                                                   ' empty name, is refused with "No Name Specified".
                                                   refusals = AnswerMessageBoxes(DialogResult.OK)
                                                   editor.graBottom.Button2.PerformClick()
                                                   ' The entry is changed through the grid's object, as
                                                   ' an edit in the grid would change it.
                                                   DirectCast(editor.prpGrid.SelectedObject, Types.AddressBookEntry).Name = "Gamma"
                                                   editor.graBottom.Button2.PerformClick()
                                               End Sub)
                 Raise(main.lvwAddressBook, "OnKeyUp", New KeyEventArgs(Keys.Control Or Keys.N))
                 Assert.Equal({"No Name Specified"}, refusals.ToArray())
                 ' The new entry is listed checked, the empty-list panel is hidden and the entry
                 ' is written to the file.
                 Assert.True(Row(main, "Gamma").Checked)
                 Assert.False(main.graNoEntries.Visible)
                 Assert.Equal({"Gamma"}, SavedNames())
             End Sub)
    End Sub

    <Fact>
    Public Sub EditWritesTheChangedEntryBackAndCancelLeavesItAsItWas()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({Entry("Alpha", "10.0.0.1")},
                                                    Sub(network)
                                                        network.PingAddressBookEntries = True
                                                        network.PingAddressBookEntriesAtStartup = False
                                                        ' SetupTimer takes 900 as seconds (900000 ms), so no
                                                        ' ping round fires during the test, while the timer
                                                        ' can still be checked for Enabled.
                                                        network.PingAddressBookEntriesInterval = 900
                                                    End Sub)
                 Row(main, "Alpha").Selected = True
                 WhenShown(Of Forms.EditEntry)(Sub(editor)
                                                   DirectCast(editor.prpGrid.SelectedObject, Types.AddressBookEntry).IP = "10.0.0.8"
                                                   ' Button1 cancels, so the IP change made in the grid
                                                   ' must not reach the listed entry.
                                                   editor.graBottom.Button1.PerformClick()
                                               End Sub)
                 main.tbrMain_EditEntry.PerformClick()
                 Assert.Equal("10.0.0.1", DirectCast(Row(main, "Alpha").Tag, Types.AddressBookEntry).IP)
                 ' The editor stopped the ping timer; it runs again after Cancel.
                 Assert.True(PingTimer().Enabled)

                 WhenShown(Of Forms.EditEntry)(Sub(editor)
                                                   ' The title is "Edit Entry: " followed by the
                                                   ' entry's name.
                                                   Assert.Equal("Edit Entry: Alpha", editor.Text)
                                                   DirectCast(editor.prpGrid.SelectedObject, Types.AddressBookEntry).IP = "10.0.0.9"
                                                   editor.graBottom.Button2.PerformClick()
                                               End Sub)
                 ' Enter on the list opens the editor for the selected row, as the toolbar button
                 ' does.
                 Raise(main.lvwAddressBook, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                 Assert.Equal("10.0.0.9", Row(main, "Alpha").SubItems("ip").Text)
                 ' Button2 saves: both the ip column and the file show the new IP.
                 Assert.Equal("10.0.0.9", SavedBook()(0).IP)
             End Sub)
    End Sub

    <Fact>
    Public Sub RemoveAsksThenRemovesTheSelectedEntriesFromListAndFile()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({Entry("Alpha"), Entry("Beta"), Entry("Gamma")})
                 Row(main, "Alpha").Selected = True
                 Row(main, "Gamma").Selected = True
                 ' Answering No leaves all three entries in place.
                 AnswerMessageBoxes(DialogResult.No)
                 main.tbrMain_RemoveEntry.PerformClick()
                 Assert.Equal(3, main.lvwAddressBook.Items.Count)

                 Dim asked As List(Of String) = AnswerMessageBoxes(DialogResult.Yes)
                 ' The Delete key asks the same question as the toolbar button and removes every
                 ' selected row.
                 Raise(main.lvwAddressBook, "OnKeyUp", New KeyEventArgs(Keys.Delete))
                 Assert.Equal({"Remove Selected Entries"}, asked.ToArray())
                 Assert.Equal({"Beta"}, main.lvwAddressBook.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                 Assert.Equal({"Beta"}, SavedNames())
                 Assert.False(main.graNoEntries.Visible)

                 Row(main, "Beta").Selected = True
                 AnswerMessageBoxes(DialogResult.Yes)
                 main.tbrMain_RemoveEntry.PerformClick()
                 ' The empty-list panel comes back once the last entry is removed.
                 Assert.True(main.graNoEntries.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub SelectMenuSetsTheCheckBoxes()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({Entry("Up", checked:=True), Entry("Down"), Entry("Odd")})
                 ' Statuses are set directly, without pinging, so the Online and Offline
                 ' selections have fixed input. Odd keeps its own status.
                 DirectCast(Row(main, "Up").Tag, Types.AddressBookEntry).ConnectionStatus = Enumerations.ConnectionStatus.Online
                 DirectCast(Row(main, "Down").Tag, Types.AddressBookEntry).ConnectionStatus = Enumerations.ConnectionStatus.Offline
                 Dim checkedNames As Func(Of String) = Function() String.Join(",", main.lvwAddressBook.CheckedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(n) n))
                 ' Inverse flips each check box: Up becomes unchecked, while Down and Odd become
                 ' checked.
                 main.ctxAddressBook_Selection_Inverse.PerformClick()
                 Assert.Equal("Down,Odd", checkedNames())
                 main.ctxAddressBook_Selection_All.PerformClick()
                 Assert.Equal("Down,Odd,Up", checkedNames())
                 ' The Action button is enabled while any row is checked and is disabled once none
                 ' is.
                 Assert.True(main.tbrMain_Action.Enabled)
                 main.ctxAddressBook_Selection_Online.PerformClick()
                 ' Only rows whose status is Online are checked, and all others are cleared.
                 Assert.Equal("Up", checkedNames())
                 main.ctxAddressBook_Selection_Offline.PerformClick()
                 Assert.Equal("Down", checkedNames())
                 main.ctxAddressBook_Selection_None.PerformClick()
                 Assert.Equal("", checkedNames())
                 Assert.False(main.tbrMain_Action.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub ClickingAColumnHeaderSortsByItAndASecondClickReverses()
        OnUi(Sub()
                 Dim main As Forms.Main = StartMain({Entry("Beta", "10.0.0.1"), Entry("Alpha", "10.0.0.3"), Entry("Gamma", "10.0.0.2")})
                 Dim order As Func(Of String) = Function() String.Join(",", main.lvwAddressBook.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                 Raise(main.lvwAddressBook, "OnColumnClick", New ColumnClickEventArgs(1))
                 Assert.Equal("Beta,Gamma,Alpha", order())
                 Raise(main.lvwAddressBook, "OnColumnClick", New ColumnClickEventArgs(1))
                 Assert.Equal("Alpha,Gamma,Beta", order())
                 Raise(main.lvwAddressBook, "OnColumnClick", New ColumnClickEventArgs(0))
                 ' A different column sorts ascending again, here by name.
                 Assert.Equal("Alpha,Beta,Gamma", order())
             End Sub)
    End Sub

End Class
