Imports WakeOnLanEX.Common

Public Class ColumnTests

    ''' <summary>
    ''' Joins the columns' Name keys, not their header texts, in collection order, so the starting
    ''' layout reads "name,ip,status".
    ''' </summary>
    Private Shared Function ColumnNames(ByVal main As Forms.Main) As String
        Return String.Join(",", main.lvwAddressBook.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Name))
    End Function

    <Fact>
    Public Sub ColumnLayoutIsEditedKeptAtCloseAndRestoredAtStart()
        OnUi(Sub()
                 Dim alpha As Types.AddressBookEntry = Entry("Alpha", "10.0.0.1")
                 alpha.Notes = "rack 4"
                 ' Automatic resizing is off here so the status width set by hand is what gets
                 ' stored; it is switched on only for the last check.
                 Dim main As Forms.Main = StartMain({alpha}, Sub(network) network.AutomaticallyResizeColumns = False)
                 Assert.Equal("name,ip,status", ColumnNames(main))

                 ' The Columns dialog is modal, so this handler is queued before the menu click
                 ' that opens it; it finds the dialog by its caption, hides IP, shows Notes and
                 ' accepts.
                 WhenShown(Function(f) f.Text = "Columns", Sub(dialog)
                                                               Dim list As ListView = DirectCast(dialog.Controls("lvwColumns"), ListView)
                                                               list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "IP").Checked = False
                                                               list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Notes").Checked = True
                                                               dialog.AcceptButton.PerformClick()
                                                           End Sub)
                 main.ctxAddressBook_Columns.PerformClick()
                 ' The unchecked ip column is gone and notes joins at the end, already filled from
                 ' the entry.
                 Assert.Equal("name,status,notes", ColumnNames(main))
                 Assert.Equal("rack 4", Row(main, "Alpha").SubItems("notes").Text)
                 Assert.Equal("Ready.", Row(main, "Alpha").SubItems("status").Text)
                 main.lvwAddressBook.Columns("status").Width = 150
                 ' Closing is what stores the layout and the 150 width that the reopened form must
                 ' show.
                 main.Close()

                 ' The next start reads the same data folder.
                 main = Global.WakeOnLanEX.My.MyProject.Forms.Main
                 ' Only Show is called, not StartMain, so no fresh folders or files replace what
                 ' the close wrote.
                 main.Show()
                 Assert.Equal("name,status,notes", ColumnNames(main))
                 Assert.Equal(150, main.lvwAddressBook.Columns("status").Width)
                 Assert.Equal("rack 4", Row(main, "Alpha").SubItems("notes").Text)

                 Settings.Main.Network.AutomaticallyResizeColumns = True
                 main.Width += 120
                 ' DoEvents lets the resize run; with automatic resizing on, the column widths
                 ' must then add up to exactly the list's client width.
                 Application.DoEvents()
                 Assert.Equal(main.lvwAddressBook.ClientSize.Width, main.lvwAddressBook.Columns.Cast(Of ColumnHeader).Sum(Function(c) c.Width))
             End Sub)
    End Sub

End Class
