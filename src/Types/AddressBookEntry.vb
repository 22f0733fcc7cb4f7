' Holds one address book target: descriptive text, wake-up details (MAC ID, broadcast address,
' port), the IP or host name and optional domain, ping and notification switches, and the actions
' tied to online, offline and error states. Every property is a plain get/set over a private
' field, with no validation or side effects. Category, Browsable, Description and DefaultValue
' attributes shape how each property shows in a PropertyGrid. XmlIgnore marks ListviewItem and
' ConnectionStatus as runtime-only. Where a property has a DefaultValue, its field initializer
' matches it, which keeps XML round trips consistent.
#Region "Imports"


Imports System.ComponentModel
Imports System.Xml.Serialization

#End Region

Namespace Types
    ''' <summary>
    ''' Serializable covers runtime serialization. XmlSerializer creates the object through the
    ''' implicit parameterless constructor, so these field initializers supply the value of anything
    ''' the saved XML leaves out.
    ''' </summary>
    <Serializable()> _
    Public Class AddressBookEntry

        ''' <summary>
        ''' This is the list view row linked to this entry at run time. XmlIgnore keeps it out of
        ''' saved XML, so a freshly loaded entry holds Nothing here.
        ''' </summary>
        <XmlIgnore()> _
        Public ListviewItem As System.Windows.Forms.ListViewItem

        Private _name As String = ""
        Private _notes As String = ""
        ''' <summary>
        ''' This is the limited broadcast address and must equal BroadcastAddress's DefaultValue.
        ''' XmlSerializer writes no element for a value equal to its DefaultValue, so on loading the
        ''' initializer supplies it.
        ''' </summary>
        Private _broadcastAddress As String = "255.255.255.255"
        Private _macID As String = ""
        Private _ip As String = ""
        ''' <summary>
        ''' This must agree with DefaultValue(7) on Port for the same round-trip reason.
        ''' </summary>
        Private _port As Integer = 7
        Private _useDomainForMessage As Boolean
        Private _domain As String = ""
        Private _showNotificationOnStatusChange As Boolean = True
        Private _autoPing As Boolean = True
        Private _isChecked As Boolean
        ''' <summary>
        ''' This starts as Unknown on every new or loaded instance, because ConnectionStatus is
        ''' never written to or read from XML.
        ''' </summary>
        Private _connectionStatus As Enumerations.ConnectionStatus = Enumerations.ConnectionStatus.Unknown
        Private _firstPingCheck As Boolean
        ''' <summary>
        ''' All three event actions start as None, matching their DefaultValue attributes, so an
        ''' entry with no stored action reads None.
        ''' </summary>
        Private _onOnline As Enumerations.ActionType = Enumerations.ActionType.None
        Private _onOffline As Enumerations.ActionType = Enumerations.ActionType.None
        Private _onError As Enumerations.ActionType = Enumerations.ActionType.None

        <Category("Details"), Browsable(True), _
         Description("The name for this entry. This is used purely for descriptive purposes so the entry can be quickly identified.")> _
        Public Property Name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property
        <Category("Details"), Browsable(True), _
         Description("General notes on this entry. Can contain anything that you wish to associate with this entry.")> _
        Public Property Notes() As String
            Get
                Return _notes
            End Get
            Set(ByVal value As String)
                _notes = value
            End Set
        End Property

        ''' <summary>
        ''' Browsable(False) hides this from the property grid, but it is still persisted, so it
        ''' changes only through code or the saved file.
        ''' </summary>
        <Category("Network"), Browsable(False), _
         Description("The broadcast address to use for this entry when waking it up."), DefaultValue("255.255.255.255")> _
        Public Property BroadcastAddress() As String
            Get
                Return _broadcastAddress
            End Get
            Set(ByVal value As String)
                _broadcastAddress = value
            End Set
        End Property

        <Category("Network"), Browsable(True), _
         Description("The MAC ID of the target computer's network card. This is required for wake up. Each group of two characters should be seperated with a dash character. Example: AA-BB-CC-DD-EE-FF"), DefaultValue("")> _
        Public Property MacID() As String
            Get
                Return _macID
            End Get
            Set(ByVal value As String)
                ' The value is stored exactly as given; the dash-separated format in the
                ' description is not checked here.
                _macID = value
            End Set
        End Property

        <Category("Network"), Browsable(True), _
         Description("The IP address (or host name) is required if you wish to make use of the Log-Off, Restart, Shutdown, Message, and AutoPing features."), DefaultValue("")> _
        Public Property IP() As String
            Get
                Return _ip
            End Get
            Set(ByVal value As String)
                _ip = value
            End Set
        End Property
        <Category("Network"), Browsable(True), _
         Description("The Port number to send the Wake-Up command to on the target computer. This is typically either 7, 9, or 0. Default is 7."), DefaultValue(7)> _
        Public Property Port() As Integer
            Get
                Return _port
            End Get
            Set(ByVal value As Integer)
                ' Any Integer is stored unchanged, including values outside the 0 to 65535 port
                ' range.
                _port = value
            End Set
        End Property

        <Category("Network"), Browsable(True), _
         Description("Set to True to send Message to Domain instead of the IP address listed for this entry. All computers in the domain will receive the message. Default is False."), DefaultValue(False)> _
        Public Property UseDomainForMessage() As Boolean
            Get
                Return _useDomainForMessage
            End Get
            Set(ByVal value As Boolean)
                _useDomainForMessage = value
            End Set
        End Property

        <Category("Network"), Browsable(True), _
         Description("If UseDomainForMessage is True, enter the domain to send Message to as opposed to the IP/host address."), DefaultValue("")> _
        Public Property Domain() As String
            Get
                Return _domain
            End Get
            Set(ByVal value As String)
                _domain = value
            End Set
        End Property


        ''' <summary>
        ''' Category("") gives this property an empty category name instead of one of the named
        ''' groups used elsewhere.
        ''' </summary>
        <Category(""), Browsable(True), _
         Description("Display a pop-up message when the online/offline state of this entry changes. Only works when AutoPing is enabled. Default is True."), DefaultValue(True)> _
        Public Property ShowNotificationOnStatusChange() As Boolean
            Get
                Return _showNotificationOnStatusChange
            End Get
            Set(ByVal value As Boolean)
                _showNotificationOnStatusChange = value
            End Set
        End Property
        <Category("Network"), Browsable(True), _
         Description("If True, the application should automatically ping this entry to see if it is online and display its status in the address book accordingly. Default is True."), DefaultValue(True)> _
        Public Property AutoPing() As Boolean
            Get
                Return _autoPing
            End Get
            Set(ByVal value As Boolean)
                _autoPing = value
            End Set
        End Property

        ''' <summary>
        ''' This is hidden from the grid but still saved, so the pre-selection state is kept with
        ''' the entry.
        ''' </summary>
        <Category(""), Browsable(False), _
         Description("True if this entry should be pre-selected in the address book interface. Default is False."), DefaultValue(False)> _
        Public Property IsChecked() As Boolean
            Get
                Return _isChecked
            End Get
            Set(ByVal value As Boolean)
                _isChecked = value
            End Set
        End Property

        ''' <summary>
        ''' The type-plus-string DefaultValue form converts the text "Unknown" to the enum member.
        ''' XmlIgnore means this property is neither written nor read.
        ''' </summary>
        <Category("Network"), Browsable(False), _
         Description(""), DefaultValue(GetType(Enumerations.ConnectionStatus), "Unknown"), XmlIgnore()> _
        Public Property ConnectionStatus() As Enumerations.ConnectionStatus
            Get
                Return _connectionStatus
            End Get
            Set(ByVal value As Enumerations.ConnectionStatus)
                _connectionStatus = value
            End Set
        End Property
        ''' <summary>
        ''' Unlike ConnectionStatus, this flag has no XmlIgnore and is persisted. A False value
        ''' equals its DefaultValue, so it is omitted from the XML.
        ''' </summary>
        <Category("Network"), Browsable(False), _
         Description(""), DefaultValue(False)> _
        Public Property FirstPingCheck() As Boolean
            Get
                Return _firstPingCheck
            End Get
            Set(ByVal value As Boolean)
                _firstPingCheck = value
            End Set
        End Property


        <Category("Events"), Browsable(True), _
         Description("Perform this action when the entry comes online."), DefaultValue(GetType(Enumerations.ActionType), "None")> _
        Public Property OnOnline() As Enumerations.ActionType
            Get
                Return _onOnline
            End Get
            Set(ByVal value As Enumerations.ActionType)
                _onOnline = value
            End Set
        End Property

        <Category("Events"), Browsable(True), _
         Description("Perform this action when the entry goes offline."), DefaultValue(GetType(Enumerations.ActionType), "None")> _
        Public Property OnOffline() As Enumerations.ActionType
            Get
                Return _onOffline
            End Get
            Set(ByVal value As Enumerations.ActionType)
                _onOffline = value
            End Set
        End Property

        <Category("Events"), Browsable(True), _
         Description("Perform this action when there's an error pinging this entry."), DefaultValue(GetType(Enumerations.ActionType), "None")> _
        Public Property OnError() As Enumerations.ActionType
            Get
                Return _onError
            End Get
            Set(ByVal value As Enumerations.ActionType)
                _onError = value
            End Set
        End Property

    End Class
End Namespace
