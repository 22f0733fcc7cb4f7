' Holds the program's user options as serializable objects nested in SettingsClasses.
' WindowMetrics keeps the main window's position, size and hidden flag in public fields, and
' Network keeps every other option as a property over a private field. The System.ComponentModel
' attributes serve property editors such as the Windows Forms PropertyGrid: Category picks the
' group, Description gives the help text, and Browsable decides whether the property is listed.
' DefaultValue tells an editor which value counts as unchanged when it resets the property or
' checks whether it differs from the default. DefaultValue never assigns anything; the field
' initializer supplies the starting value, so the two must be kept equal by hand.
Imports System.ComponentModel
Imports WakeOnLanEX.Enumerations

Namespace Types

''' <summary>
''' Acts only as a container with no members of its own; code reaches the settings through
''' SettingsClasses.WindowMetrics and SettingsClasses.Network.
''' </summary>
<Serializable()> Public Class SettingsClasses
#Region " Window Metrics "

    ''' <summary>
    ''' Serializable is repeated on each nested class because the attribute on the outer class does
    ''' not cover nested types. These plain fields have no initializers, so a new instance reports
    ''' 0, 0, 0, 0 and False until the window values are stored.
    ''' </summary>
    <Serializable()> Public Class WindowMetrics
        Public MainX As Integer
        Public MainY As Integer
        Public MainWidth As Integer
        Public MainHeight As Integer
        Public MainIsHidden As Boolean
    End Class

#End Region
#Region " Network "

    ''' <summary>
    ''' Regions group these settings in the source only; the Category attribute decides the group an
    ''' editor shows, so PingAddressBookEntriesAtStartup appears under Startup and PortableMode
    ''' under Misc.
    ''' </summary>
    <Serializable()> Public Class Network

#Region " WoL "

        ''' <summary>
        ''' Every Network setting has this shape: a private field whose initializer gives a new
        ''' instance its value, and a property that passes reads and writes straight through without
        ''' checks.
        ''' </summary>
        Private _pingAddressBookEntries As Boolean = True
        <DefaultValue(True)> <Category("Network")> <Browsable(True)> <Description("If True, the entries in the address book will be pinged so their online or offline status can be shown in the address book. Default is True.")> _
        Public Property PingAddressBookEntries() As Boolean
            Get
                Return _pingAddressBookEntries
            End Get
            Set(ByVal value As Boolean)
                _pingAddressBookEntries = value
            End Set
        End Property

        ''' <summary>
        ''' Measured in seconds. The setter accepts any Integer, zero and negatives included, and
        ''' nothing in this class enforces a range.
        ''' </summary>
        Private _pingAddressBookEntriesInterval As Integer = 5
        <Description("How often the entries in the address book should be pinged. This value is expressed in seconds. Default is 5.")> <Category("Network")> <DefaultValue(5)> <Browsable(True)> _
        Public Property PingAddressBookEntriesInterval() As Integer
            Get
                Return _pingAddressBookEntriesInterval
            End Get
            Set(ByVal value As Integer)
                _pingAddressBookEntriesInterval = value
            End Set
        End Property

        ''' <summary>
        ''' Measured in milliseconds, unlike the interval above, so the defaults compare as 500 ms
        ''' of waiting against 5 × 1000 = 5000 ms between rounds, a tenth of the interval.
        ''' </summary>
        Private _pingAddressBookEntriesTimeOut As Integer = 500
        <Browsable(True)> <Category("Network")> <Description("How long Wake On Lan EX should wait for a ping to timeout before continuing. This value is expressed in milli-seconds. Default is 500.")> <DefaultValue(500)> _
        Public Property PingAddressBookEntriesTimeOut() As Integer
            Get
                Return _pingAddressBookEntriesTimeOut
            End Get
            Set(ByVal value As Integer)
                _pingAddressBookEntriesTimeOut = value
            End Set
        End Property

        ''' <summary>
        ''' Stored with the ping settings but listed under the Startup category in an editor.
        ''' </summary>
        Private _pingAddressBookEntriesAtStartup As Boolean = True
        <Browsable(True)> <DefaultValue(True)> <Category("Startup")> <Description("If True, the address book entries will be immediately pinged when WoLEX starts instead of waiting for the interval. Has no affect if pinging is disabled. Default is True.")> _
        Public Property PingAddressBookEntriesAtStartup() As Boolean
            Get
                Return _pingAddressBookEntriesAtStartup
            End Get
            Set(ByVal value As Boolean)
                _pingAddressBookEntriesAtStartup = value
            End Set
        End Property

        ''' <summary>
        ''' Also stored exactly as given, with no check for zero or negative counts.
        ''' </summary>
        Private _pingAddressBookEntriesThreads As Integer = 6
        <Category("Network")> <Browsable(True)> <Description("The number of con-current threads to use for pinging address book entries. Default is 6.")> <DefaultValue(6)> _
        Public Property PingAddressBookEntriesThreads() As Integer
            Get
                Return _pingAddressBookEntriesThreads
            End Get
            Set(ByVal value As Integer)
                _pingAddressBookEntriesThreads = value
            End Set
        End Property

#End Region
#Region " Messaging "

        ''' <summary>
        ''' DefaultValue(Type, String) converts the text by name through the enum's type converter,
        ''' so the string must keep matching a member of MessageSendType if members are renamed.
        ''' </summary>
        Private _messageType As MessageSendType = MessageSendType.NetSend
        <Category("Network")> <Browsable(True)> <Description("Used for sending messages. NetSend uses the NET SEND Windows command, and MailSlot is WoLEX's own custom implementation. Neither versions may work on Vista/Windows7.")> <DefaultValue(GetType(MessageSendType), "NetSend")> _
        Public Property MessageType() As MessageSendType
            Get
                Return _messageType
            End Get
            Set(ByVal value As MessageSendType)
                _messageType = value
            End Set
        End Property

#End Region
#Region " Startup "

        ''' <summary>
        ''' The default False matches its initializer; it is listed under Startup alongside
        ''' StartWithWindows, though only this one is browsable.
        ''' </summary>
        Private _startMinimised As Boolean = False
        <Category("Startup")> <Browsable(True)> <Description("If True, WoLEX will start minimised to the system tray. Useful when used with StartWithWindows. Default is False.")> <DefaultValue(False)> _
        Public Property StartMinimised() As Boolean
            Get
                Return _startMinimised
            End Get
            Set(ByVal value As Boolean)
                _startMinimised = value
            End Set
        End Property

        ''' <summary>
        ''' Browsable(False) keeps this one out of property editors, so it can only be changed by
        ''' code that sets it directly.
        ''' </summary>
        Private _startWithWindows As Boolean = False
        <Category("Startup")> <DefaultValue(False)> <Browsable(False)> <Description("If True, WoLEX will start during Windows startup. Default is False.")> _
        Public Property StartWithWindows() As Boolean
            Get
                Return _startWithWindows
            End Get
            Set(ByVal value As Boolean)
                _startWithWindows = value
            End Set
        End Property

        ''' <summary>
        ''' There is no initializer, so the Boolean field starts False, which is what
        ''' DefaultValue(False) declares; DoNotRepositionWindow and SuppressNotWritableWarning rely
        ''' on the same thing.
        ''' </summary>
        Private _portableMode As Boolean
        <Browsable(True)> <Description("If True, all settings will be stored in the current directory. If False, settings are stored in the Windows' user profile. Consult readme for more information. Default is False.")> <DefaultValue(False)> <Category("Misc")> _
        Public Property PortableMode() As Boolean
            Get
                Return _portableMode
            End Get
            Set(ByVal value As Boolean)
                _portableMode = value
            End Set
        End Property

#End Region
#Region " Interface "

        Private _showCustomActionsMenu As Boolean = True
        <Category("Interface")> <Browsable(True)> <DefaultValue(True)> <Description("Setting to False is good to remove clutter from the Actions menu if you don't use custom actions at all. Default is True.")> _
        Public Property ShowCustomActionsMenu() As Boolean
            Get
                Return _showCustomActionsMenu
            End Get
            Set(ByVal value As Boolean)
                _showCustomActionsMenu = value
            End Set
        End Property

        Private _showMinimiseToTrayButton As Boolean = True
        <Description("Determines if the Minimise to System Tray button is visible within the main window's toolbar. Set to False if you exclusively click on the systray icon to minimise. Default is True.")> <Category("Interface")> <DefaultValue(True)> <Browsable(True)> _
        Public Property ShowMinimiseToTrayButton() As Boolean
            Get
                Return _showMinimiseToTrayButton
            End Get
            Set(ByVal value As Boolean)
                _showMinimiseToTrayButton = value
            End Set
        End Property

        Private _showNotificationWindow As Boolean = True
        <Description("If set to False, connection status notification popups will not be shown for address book entries, despite their Show Popup setting. Default is True.")> <Category("Interface")> <Browsable(True)> <DefaultValue(True)> _
        Public Property ShowNotificationWindow() As Boolean
            Get
                Return _showNotificationWindow
            End Get
            Set(ByVal value As Boolean)
                _showNotificationWindow = value
            End Set
        End Property

        ''' <summary>
        ''' Seconds, stored without range checks like the other numeric settings.
        ''' </summary>
        Private _showNotificationInterval As Integer = 10
        <Description("The total number of seconds to display the connection status notification popup before closing it. Default is 10.")> <DefaultValue(10)> <Category("Interface")> <Browsable(True)> _
        Public Property ShowNotificationInterval() As Integer
            Get
                Return _showNotificationInterval
            End Get
            Set(ByVal value As Integer)
                _showNotificationInterval = value
            End Set
        End Property

        Private _automaticallyResizeColumns As Boolean = True
        <Description("Determines if the last column in the list should automatically be resized when the main window itself is resized. Default is True.")> <Browsable(True)> <Category("Interface")> <DefaultValue(True)> _
        Public Property AutomaticallyResizeColumns() As Boolean
            Get
                Return _automaticallyResizeColumns
            End Get
            Set(ByVal value As Boolean)
                _automaticallyResizeColumns = value
            End Set
        End Property

        ''' <summary>
        ''' Accepts any ActionType member, None included. The default WakeUp is also the enum's zero
        ''' value, so here the initializer and the Integer default agree.
        ''' </summary>
        Private _defaultAction As ActionType = ActionType.WakeUp
        <Category("Interface")> <Browsable(True)> <Description("This is the default action to execute when the Action button is clicked directly instead of using its drop-down menu. Default is WakeUp.")> <DefaultValue(GetType(ActionType), "WakeUp")> _
        Public Property DefaultAction() As ActionType
            Get
                Return _defaultAction
            End Get
            Set(ByVal value As ActionType)
                _defaultAction = value
            End Set
        End Property

        ''' <summary>
        ''' The property has the same name as its enum type. In the initializer, ToolbarStyle.Silver
        ''' resolves to the enum member, and the DefaultValue string must name a member of that
        ''' enum.
        ''' </summary>
        Private _toolbarStyle As ToolbarStyle = ToolbarStyle.Silver
        <Browsable(True)> <Description("The style of the toolbar contained within the main window. Default is Silver.")> <DefaultValue(GetType(ToolbarStyle), "Silver")> <Category("Interface")> _
        Public Property ToolbarStyle() As ToolbarStyle
            Get
                Return _toolbarStyle
            End Get
            Set(ByVal value As ToolbarStyle)
                _toolbarStyle = value
            End Set
        End Property

        Private _doNotRepositionWindow As Boolean
        <Category("Interface")> <Description("WoLEX tries to ensure it is not located off-screen when it starts, and corrects for it if it is. Set this to False to disable this behaviour. Default is False.")> <DefaultValue(False)> <Browsable(True)> _
        Public Property DoNotRepositionWindow() As Boolean
            Get
                Return _doNotRepositionWindow
            End Get
            Set(ByVal value As Boolean)
                _doNotRepositionWindow = value
            End Set
        End Property

        Private _suppressNotWritableWarning As Boolean
        <Browsable(True)> <DefaultValue(False)> <Category("Interface")> <Description("Setting to True will prevent WoLEX from telling you at startup if the settings directory is not writable. Enable if running from non-writable media with portable mode enabled.")> _
        Public Property SuppressNotWritableWarning() As Boolean
            Get
                Return _suppressNotWritableWarning
            End Get
            Set(ByVal value As Boolean)
                _suppressNotWritableWarning = value
            End Set
        End Property

#End Region
#Region " Keyboard "

        ''' <summary>
        ''' Unlike ActionType, the default here is not the zero value: KeyAction.Nothing is 0 and
        ''' Minimise is 1, so the initializer is what makes a new instance start at Minimise.
        ''' </summary>
        Private _keyEscape As KeyAction = KeyAction.Minimise
        ''' <summary>
        ''' DisplayName changes only the label an editor shows (Escape); the property and its
        ''' backing field keep their names.
        ''' </summary>
        <Description("The action to perform when the Escape key is pressed. Default is Minimise.")> <DefaultValue(GetType(KeyAction), "Minimise")> <DisplayName("Escape")> <Category("Keyboard")> <Browsable(True)> _
        Public Property KeyEscape() As KeyAction
            Get
                Return _keyEscape
            End Get
            Set(ByVal value As KeyAction)
                _keyEscape = value
            End Set
        End Property

#End Region

    End Class

#End Region

End Class

End Namespace
