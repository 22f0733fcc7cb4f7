' Lets the user write one text message and send it to a list of address book entries passed in
' when the form is built. On load, it fills the recipient box from entries that have an IP and
' blocks sending if none do. On Send, the saved network setting picks the route for each entry:
' the Net Send action or the mailslot helper. Closing the form clears the shared
' Common.Forms.Message reference.
Imports WakeOnLanEX.Types

Namespace Forms
Friend Class Message

    Private mEntries As List(Of AddressBookEntry)

    Public Sub New(ByVal entries As List(Of AddressBookEntry))
        InitializeComponent()
        Me.mEntries = entries
    End Sub

#Region "Form"

    Private Sub Message_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim strRecipientList As String = ""

        ' Only a major version of exactly 6 turns the banner into this orange warning.
        If System.Environment.OSVersion.Version.Major = 6 Then
            With Me.panelTop
                .Body = "Sorry, Windows Vista/7 does not support Net Send. This won't work."
                .LeftColor = Color.Orange
                .MiddleColor = Color.OrangeRed
                .RightColor = Color.Orange
            End With
        End If

        For Each ab As AddressBookEntry In mEntries
            ' An entry without an IP is left out of the list, and it is shown by Name when Name is
            ' not empty.
            If ab.IP IsNot Nothing AndAlso ab.IP.Length > 0 Then
                If ab.Name IsNot Nothing AndAlso ab.Name.Length > 0 Then
                    strRecipientList &= ab.Name & ", "
                Else
                    strRecipientList &= ab.IP & ", "
                End If
            End If
        Next

        ' Each part ends in ", ", so "PC1, PC2, " is cut to "PC1, PC2". An empty list falls to the
        ' warning branch.
        If strRecipientList.Length > 1 Then
            Me.txtRecipients.Text = strRecipientList.Substring(0, strRecipientList.Length - 2)
        Else
            MessageBox.Show("None of the selected items have a valid IP address specified. Please specify an IP for each entry before trying to send a message.", "Send Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtMessage.Enabled = False
            Me.cmdSend.Enabled = False
        End If

    End Sub

    Private Sub Message_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Common.Forms.Message = Nothing
    End Sub

#End Region

#Region "Messenger"

    Private Sub txtMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMessage.TextChanged
        ' Send stays disabled until the message has at least one character.
        Me.cmdSend.Enabled = Me.txtMessage.TextLength > 0
    End Sub

    Private Sub lnkHowDoesThisWork_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHowDoesThisWork.LinkClicked
        MessageBox.Show("Messages are sent using the MailSlot API services available in Windows." & vbCrLf & vbCrLf & _
                        "This API is what the Net Send command in the Windows command line also uses.", _
                        "How Does it Work?", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cmdSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSend.Click

        For Each ab As AddressBookEntry In mEntries
            ' The message type setting is read again for each entry, and any other value sends
            ' nothing.
            Select Case Common.Settings.Main.Network.MessageType
                Case Enumerations.MessageSendType.NetSend
                    Core.Actions.SendMessage(ab, Me.txtMessage.Text)
                Case Enumerations.MessageSendType.MailSlot
                    Helpers.Mailslots.SendMessage(ab.IP, Me.txtMessage.Text)
            End Select
        Next

        ' The form closes right after the loop, which runs the FormClosing handler above.
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
