' Sends a text message to a Windows mailslot on another machine through kernel32 P/Invoke
' declarations. SendMessage builds the remote mailslot path from the given host and opens it for
' writing with CreateFile. It then writes the message bytes with WriteFile and closes the handle.
' Nothing is returned to the caller, and when the open fails nothing is written.
Imports System.Runtime.InteropServices

Namespace Helpers

Public Class Mailslots
    
    ''' <summary>
    ''' Marshalled in declaration order so the layout matches the Win32 structure that CreateFile
    ''' expects.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Friend Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As IntPtr
        Dim bInheritHandle As Boolean
    End Structure
    
    Private Const INVALID_HANDLE_VALUE As Integer = -1, GENERIC_WRITE As Integer = &H40000000, FILE_READ_DATA As Integer = 1
    Private Const OPEN_EXISTING As Integer = 3, FILE_SHARE_READ As Integer = 1, FILE_SHARE_WRITE As Integer = 2, FILE_ATTRIBUTE_NORMAL As Integer = &H80

    Friend Declare Auto Function CreateMailslot Lib "kernel32" (ByVal lpName As String, ByVal nMaxMessageSize As Integer, ByVal lReadTimeout As Integer) As IntPtr

	'usage: GetMailslotInfo(Mybox, mymaxm, mynextm, mymsgc, mytimeout)
	Friend Declare Function GetMailslotInfo Lib "kernel32" (ByVal hMailslot As IntPtr, ByRef lpMaxMessageSize As Integer, ByRef lpNextSize As Integer, ByRef lpMessageCount As Integer, ByRef lpReadTimeout As Integer) As Boolean
	
	Friend Declare Auto Function CreateFile Lib "kernel32" (<MarshalAs(UnmanagedType.LPTStr)> ByVal lpFileName As String, ByVal dwDesiredAccess As Integer, ByVal dwShareMode As Integer, ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, ByVal dwCreationDistribution As Integer, ByVal dwFlagsAndAttributes As Integer, ByVal hTemplateFile As IntPtr) As IntPtr
	Private Declare Function WriteFile Lib "kernel32" (ByVal hFile As IntPtr, ByVal lpBuffer() As Byte, ByVal nNumberOfBytesToWrite As Integer, ByRef lpNumberOfBytesWritten As Integer, ByVal lpOverlapped As IntPtr) As Integer
	
	Private Declare Function CloseHandle Lib "kernel32" (ByVal hHandle As IntPtr) As Integer

	Public Shared Sub SendMessage(ByVal destinationIP As String, ByVal message As String)
        Dim mailslotname = "\\" & destinationIP & "\mailslot\messngr"
	    Dim hMailslot As IntPtr
        ' ASCII encoding turns any character outside that range into a question mark.
        Dim msg As Byte() = System.Text.Encoding.ASCII.GetBytes(message)
        Dim BytesWritten as Integer = 0
        Dim sa as SECURITY_ATTRIBUTES = new SECURITY_ATTRIBUTES()
        ' nLength must hold the structure's own marshalled size; a zero descriptor and no
        ' inheritance give default security and a handle that child processes do not inherit.
        sa.nLength = System.Runtime.InteropServices.Marshal.SizeOf(sa)
        sa.lpSecurityDescriptor = 0
        sa.bInheritHandle = false
        ' OPEN_EXISTING only opens a mailslot that already exists on the target and never creates
        ' one, so an absent mailslot yields INVALID_HANDLE_VALUE.
        hMailslot = CreateFile(mailslotname, GENERIC_WRITE, FILE_SHARE_WRITE, sa, OPEN_EXISTING, FILE_ATTRIBUTE_NORMAL, 0)
        if not hMailslot.Equals(new system.IntPtr(INVALID_HANDLE_VALUE)) then
            ' The write result and byte count are not passed back, so the caller cannot tell
            ' whether the message arrived.
            WriteFile(hMailslot, msg, msg.Length, BytesWritten, nothing)
            CloseHandle(hMailslot)
        end if
	End Sub

End Class

End Namespace
