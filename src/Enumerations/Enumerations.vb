' Declares the enumerations used across the program, such as the action, toolbar, key and
' message-sending choices read by the settings classes. Members are numbered from zero in
' declaration order.
Namespace Enumerations

#Region " ActionType "

    Public Enum ActionType
        WakeUp
        Shutdown
        LogOff
        Restart
        None
    End Enum

#End Region
#Region " EditType "

    Public Enum EditType
        AddEntry
        EditEntry
    End Enum

#End Region
#Region " DisplayMode "

    Public Enum DisplayMode
        Normal
        Desktop
    End Enum

#End Region
#Region " ConnectionStatus "

    Public Enum ConnectionStatus
        Unknown
        Offline
        Online
        ''' <summary>
        ''' Brackets let the Visual Basic keyword Error be used as a member name, as they do for
        ''' Nothing in KeyAction.
        ''' </summary>
        [Error]
        FatalError
    End Enum

#End Region
#Region " MessageSendType "

    Public Enum MessageSendType
        NetSend
        MailSlot
    End Enum

#End Region
#Region " KeyAction "

    Public Enum KeyAction
        [Nothing]
        Minimise
    End Enum

#End Region
#Region " ToolbarStyle "

    Public Enum ToolbarStyle
        Professional
        System
        Silver
        Chrome
    End Enum

#End Region

End Namespace
