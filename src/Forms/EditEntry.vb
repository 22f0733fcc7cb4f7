Option Strict On
Option Explicit On 

Imports WakeOnLanEX.Core.AddressBook
Imports WakeOnLanEX.Enumerations
Imports WakeOnLanEX.Types
Imports WakeOnLanEX.Common.Forms
Imports WakeOnLanEX.Core

Namespace Forms
Friend Class EditEntry
#Region "Declarations"
    Private EditType As EditType = EditType.AddEntry
    Private Entry As AddressBookEntry
    Private Original As AddressBookEntry
#End Region

#Region "Constructors"
    Public Sub New(ByVal editType As EditType, ByRef entry As AddressBookEntry)
        'The Designer needs this to work.
        InitializeComponent()

        Me.EditType = editType
        Me.Entry = entry
    End Sub
#End Region

#Region "Form Events"
    Private Sub EditEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Enter triggers Save.
        Me.AcceptButton = Me.graBottom.Button2

        If EditType = EditType.AddEntry Then
            Me.Text = "Add New Entry"
            Me.panelTop.Title = "Add New Entry"
            Me.panelTop.Body = "Add a new entry to the address book below."

            ' In add mode the entry passed in is ignored and a fresh one is edited; the caller's
            ' variable is not updated by this assignment.
            Entry = New AddressBookEntry()

        Else
            Me.Text = "Edit Entry: " & Entry.Name

            ' The grid edits a copy, which Save writes back, so Cancel leaves the entry as it was.
            Original = Entry
            Entry = New AddressBookEntry()
            CopyProperties(Original, Entry)
        End If

        Me.prpGrid.SelectedObject = Entry

        prpGrid.Focus()

    End Sub
    Private Sub EditEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Clears the shared reference on every close, saved or cancelled.
        Common.Forms.EditEntry = Nothing
        ' The editor was opened with the ping timer stopped; it runs again however the editor closes.
        If Common.Settings.Main.Network.PingAddressBookEntries = True Then Ping.StartTimer()

    End Sub
#End Region

#Region "Control Events"
    Private Sub graBottom_Button2Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button2Clicked

        ' An empty name keeps the dialog open with nothing saved.
        If Me.Entry.Name.Length = 0 Then
            MessageBox.Show("Please enter a name for this entry.", "No Name Specified", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Entry.IsChecked = True

        ' A new entry is added; in edit mode the copy is written back to the passed object.
        If EditType = EditType.AddEntry Then
            Add(Entry)
        Else
            CopyProperties(Entry, Original)
        End If

        Save()
        Display(Common.Forms.Main.lvwAddressBook)

        ' Closing restarts the ping timer.
        Me.Close()

    End Sub
    Private Sub graBottom_Button1Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles graBottom.Button1Clicked

        Me.Close()

    End Sub
#End Region

    Private Shared Sub CopyProperties(ByVal source As AddressBookEntry, ByVal target As AddressBookEntry)
        For Each p As Reflection.PropertyInfo In GetType(AddressBookEntry).GetProperties()
            p.SetValue(target, p.GetValue(source, Nothing), Nothing)
        Next
    End Sub

End Class
End Namespace
