Imports WakeOnLanEX.Common

Public Class StartTests

    <Fact>
    Public Sub StartShowsTheAddressBookAndTheBannerOnlyWhenItIsEmpty()
        OnUi(Sub()
                 ' Beta has no IP, so only Alpha's ip cell is checked.
                 Dim main As Forms.Main = StartMain({Entry("Alpha", "10.0.0.1"), Entry("Beta")})
                 Assert.Equal({"Alpha", "Beta"}, main.lvwAddressBook.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
                 Assert.Equal("10.0.0.1", Row(main, "Alpha").SubItems("ip").Text)
                 Assert.False(main.graNoEntries.Visible)
                 Assert.Equal("WoLEX v2.00 (Wake On LAN Ex)", main.Text)
                 main.Close()

                 ' StartMain gives fresh folders, so this start has an empty address book and must
                 ' show the banner.
                 main = StartMain({})
                 Assert.True(main.graNoEntries.Visible)
             End Sub)
    End Sub

End Class
